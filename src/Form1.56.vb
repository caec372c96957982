' Keeps two groups of checkable menu items working like radio buttons, and copies the chosen
' item's number into form fields. Each JikiSuu handler stores its number in m_Jiki_Suu only when
' its own item is checked, then clears the check on every other JikiSuu item. Each stage handler,
' when its item is checked, first calls InitData1_1, then sets m_Back_No and m_GameTime, then
' clears the other stage items. These fields belong to Form1, so any other code that reads them
' sees the last checked choice. Dispose releases the designer's components before the base form
' does its own cleanup.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The number is taken only if Checked is already True when Click fires. If it is False,
    ''' m_Jiki_Suu keeps its previous value, but the other items below are still cleared, so no item
    ''' in the group is left checked.
    ''' </summary>
    Private Sub JikiSuu7ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu7ToolStripMenuItem.Click
        If JikiSuu7ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 7
        End If

        ' Clears all 15 other JikiSuu items but never this one, so this item's own state decides
        ' what the menu shows. For example, if 20 was checked and the user checks 7, m_Jiki_Suu
        ' goes from 20 to 7 and only the 7 item stays checked.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Same pattern as the 7 handler: checking this item sets m_Jiki_Suu to 8 and leaves it as the
    ''' only checked item of the group.
    ''' </summary>
    Private Sub JikiSuu8ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu8ToolStripMenuItem.Click
        If JikiSuu8ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 8
        End If

        ' The list skips only JikiSuu8. Any new item added to the group must be added to this list
        ' and to every other handler's list, or two items could stay checked at once.
        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Checking this item sets m_Jiki_Suu to 9 and clears the other 15 items.
    ''' </summary>
    Private Sub JikiSuu9ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu9ToolStripMenuItem.Click
        If JikiSuu9ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 9
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Checking this item sets m_Jiki_Suu to 10 and clears the other 15 items.
    ''' </summary>
    Private Sub JikiSuu10ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu10ToolStripMenuItem.Click
        If JikiSuu10ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 10
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Checking this item sets m_Jiki_Suu to 20, the first step in the group that is larger than
    ''' one.
    ''' </summary>
    Private Sub JikiSuu20ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu20ToolStripMenuItem.Click
        If JikiSuu20ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 20
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' Checking this item sets m_Jiki_Suu to 50 and clears the other 15 items.
    ''' </summary>
    Private Sub JikiSuu50ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu50ToolStripMenuItem.Click
        If JikiSuu50ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 50
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False

    End Sub

    ''' <summary>
    ''' The item is spelled JIkiSuu100 with a capital I, and every handler here uses that spelling,
    ''' so renaming it means changing all of them together.
    ''' </summary>
    Private Sub JIkiSuu100ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JIkiSuu100ToolStripMenuItem.Click
        If JIkiSuu100ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 100
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Checking this item sets m_Jiki_Suu to 500 and clears the other 15 items.
    ''' </summary>
    Private Sub JikiSuu500ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu500ToolStripMenuItem.Click
        If JikiSuu500ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 500
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu1000ToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' This is the largest number in the group: checking it sets m_Jiki_Suu to 1000 and clears the
    ''' other 15 items.
    ''' </summary>
    Private Sub JikiSuu1000ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JikiSuu1000ToolStripMenuItem.Click
        If JikiSuu1000ToolStripMenuItem.Checked = True Then
            m_Jiki_Suu = 1000
        End If

        JikiSuu0ToolStripMenuItem.Checked = False
        JikiSuu1ToolStripMenuItem.Checked = False
        JikiSuu2ToolStripMenuItem.Checked = False
        JikiSuu3ToolStripMenuItem.Checked = False
        JikiSuu4ToolStripMenuItem.Checked = False
        JikiSuu5ToolStripMenuItem.Checked = False
        JikiSuu6ToolStripMenuItem.Checked = False
        JikiSuu7ToolStripMenuItem.Checked = False
        JikiSuu8ToolStripMenuItem.Checked = False
        JikiSuu9ToolStripMenuItem.Checked = False
        JikiSuu10ToolStripMenuItem.Checked = False
        JikiSuu20ToolStripMenuItem.Checked = False
        JikiSuu50ToolStripMenuItem.Checked = False
        JIkiSuu100ToolStripMenuItem.Checked = False
        JikiSuu500ToolStripMenuItem.Checked = False


    End Sub


    ''' <summary>
    ''' The stage items form a second radio-like group, separate from the JikiSuu group. Checking
    ''' one of them resets the data and selects a stage.
    ''' </summary>
    Private Sub Stage6ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage6ToolStripMenuItem.Click

        ' Nothing is reset unless this item is checked. An unchecked click leaves the data,
        ' m_Back_No and m_GameTime as they were, while still clearing the other stage items.
        If Stage6ToolStripMenuItem.Checked = True Then
            ' InitData1_1 runs before the two assignments, so if it sets m_Back_No or m_GameTime,
            ' those values are replaced here by 6 and 200.
            InitData1_1()
            m_Back_No = 6
            ' All three stage handlers in this file set m_GameTime to the same 200; only m_Back_No
            ' differs between them.
            m_GameTime = 200
        End If

        ' Clears the 8 other stage items, StageAll among them, but leaves Stage6 itself as it is.
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False


    End Sub

    ''' <summary>
    ''' Same order as Stage6, first reset and then the assignments, with m_Back_No set to 7.
    ''' </summary>
    Private Sub Stage7ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Stage7ToolStripMenuItem.Click

        If Stage7ToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 7
            m_GameTime = 200
        End If

        ' Clears Stage1 to Stage6, StageCd and StageAll, so only Stage7 can stay checked.
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        StageCdToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False
    End Sub

    ''' <summary>
    ''' StageCd has no number in its name, but it sets m_Back_No to 8, one past Stage7. It uses the
    ''' same reset and the same time of 200.
    ''' </summary>
    Private Sub StageCdToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StageCdToolStripMenuItem.Click

        If StageCdToolStripMenuItem.Checked = True Then
            InitData1_1()
            m_Back_No = 8
            m_GameTime = 200

        End If

        ' Clears Stage1 to Stage7 and StageAll. The stage lists must stay matched across handlers,
        ' just like the JikiSuu lists.
        Stage1ToolStripMenuItem.Checked = False
        Stage2ToolStripMenuItem.Checked = False
        Stage3ToolStripMenuItem.Checked = False
        Stage4ToolStripMenuItem.Checked = False
        Stage5ToolStripMenuItem.Checked = False
        Stage6ToolStripMenuItem.Checked = False
        Stage7ToolStripMenuItem.Checked = False
        StageAllToolStripMenuItem.Checked = False

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base Dispose still runs if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call, when disposing is True. On
            ' the finalizer path, or when no components were ever created, this step is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base class call comes last, so the form's own handle cleanup happens after its
            ' components have been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。

End Class
