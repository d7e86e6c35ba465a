' Lets the user view and edit a group of saved write options held in My.Settings. On Load, each
' setting is copied into its matching checkbox or text box. On FormClosing, every control's
' current value is copied back to the same setting. My.Settings is the only state the form shares,
' and the two handlers use the same control-to-setting pairs.
Namespace SFメモリ書換2_カメレオン
Public Class 書込設定
    ''' <summary>
    ''' Any setting added here also needs a matching line in FormClosing, or edits to it will not be
    ''' stored.
    ''' </summary>
    Private Sub 書込設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The If/Else gives the same result as assigning the stored boolean straight to Checked.
        If My.Settings.h_s_p_TF = True Then
            Me.CBox_隠しセクター_年月日.Checked = True
        Else
            Me.CBox_隠しセクター_年月日.Checked = False
        End If

        ' Each text box is named with the same suffix as the setting it shows, running through odd
        ' suffixes 01 to 0F.
        Me.TextBox_HS_01.Text = My.Settings.h_s_p_01
        Me.TextBox_HS_03.Text = My.Settings.h_s_p_03
        Me.TextBox_HS_05.Text = My.Settings.h_s_p_05
        Me.TextBox_HS_07.Text = My.Settings.h_s_p_07
        Me.TextBox_HS_09.Text = My.Settings.h_s_p_09
        Me.TextBox_HS_0B.Text = My.Settings.h_s_p_0B
        Me.TextBox_HS_0D.Text = My.Settings.h_s_p_0D
        Me.TextBox_HS_0F.Text = My.Settings.h_s_p_0F

        If My.Settings.h_s_MSG_TF = True Then
            Me.CBox_隠しセクター_メッセージ.Checked = True
        Else
            Me.CBox_隠しセクター_メッセージ.Checked = False
        End If

        Me.TextBox_HS_M.Text = My.Settings.h_s_MSG_ST

        If My.Settings.menu_day_TF = True Then
            Me.CBox_menu_day.Checked = True
        Else
            Me.CBox_menu_day.Checked = False
        End If

        If My.Settings.menu_law_TF = True Then
            Me.CBox_menu_LAW.Checked = True
        Else
            Me.CBox_menu_LAW.Checked = False
        End If

        Me.TextBox_0.Text = My.Settings.menu_law_0
        Me.TextBox_1.Text = My.Settings.menu_law_1
        Me.TextBox_2.Text = My.Settings.menu_law_2
        Me.TextBox_3.Text = My.Settings.menu_law_3
        Me.TextBox_4.Text = My.Settings.menu_law_4

    End Sub

    ''' <summary>
    ''' Values are written back exactly as typed, with no parsing or range checks, every time the
    ''' form raises FormClosing.
    ''' </summary>
    Private Sub 書込設定_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.h_s_p_TF = Me.CBox_隠しセクター_年月日.Checked
        My.Settings.h_s_p_01 = Me.TextBox_HS_01.Text
        My.Settings.h_s_p_03 = Me.TextBox_HS_03.Text
        My.Settings.h_s_p_05 = Me.TextBox_HS_05.Text
        My.Settings.h_s_p_07 = Me.TextBox_HS_07.Text
        My.Settings.h_s_p_09 = Me.TextBox_HS_09.Text
        My.Settings.h_s_p_0B = Me.TextBox_HS_0B.Text
        My.Settings.h_s_p_0D = Me.TextBox_HS_0D.Text
        My.Settings.h_s_p_0F = Me.TextBox_HS_0F.Text
        My.Settings.h_s_MSG_TF = Me.CBox_隠しセクター_メッセージ.Checked
        My.Settings.h_s_MSG_ST = Me.TextBox_HS_M.Text
        My.Settings.menu_day_TF = Me.CBox_menu_day.Checked
        My.Settings.menu_law_TF = Me.CBox_menu_LAW.Checked
        My.Settings.menu_law_0 = Me.TextBox_0.Text
        My.Settings.menu_law_1 = Me.TextBox_1.Text
        My.Settings.menu_law_2 = Me.TextBox_2.Text
        My.Settings.menu_law_3 = Me.TextBox_3.Text
        My.Settings.menu_law_4 = Me.TextBox_4.Text

    End Sub
End Class
End Namespace
