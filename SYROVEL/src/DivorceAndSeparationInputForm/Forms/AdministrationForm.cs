/*
 * A Windows Forms dialog where the logged-in user manages application users and, if an
 * administrator, edits the send-system and ODBC credentials held in Program.AdministrationData.
 * The constructor looks up the logged user and, for non-admins, strips the credential tabs, their
 * menu items and the Add/Delete buttons. The two credential tabs work the same way: an open button
 * reveals a hidden edit panel, a change button checks the password pair, writes a new object into
 * m_AdminData, calls Save and then resets the tab. On the user tab the list sits in the left pane
 * and the editing controls in Panel2 of splitContainer1, which stays collapsed until Add or Modify
 * sets it up for create or edit mode. TextChanged and CheckedChanged handlers keep the save
 * buttons' Enabled state in line with what has been typed or chosen.
 */
using System;
using System.Windows.Forms;

namespace DivorceAndSeparationInputForm.Forms {
  #region " Class AdministrationForm "

  /// <summary>Form to edit the administration data.</summary>
  public class AdministrationForm : Form {
    #region " Fields "

    #region " Private Instance Fields "

    /// <summary>The administration data.</summary>
    private Classes.AdministrationData m_AdminData;

    /// <summary>The logged user.</summary>
    private Classes.UserData m_LoggedUser;

    /// <summary>Container for all components.</summary>
    private System.ComponentModel.IContainer components = null;

    /// <summary>The label of the <see cref="userOldPassword"/> control on the form.</summary>
    private Label userOldPasswordLabel;
    /// <summary>The label of the <see cref="sendLoginTextBox"/> control on the form.</summary>
    private Label sendLoginLabel;
    /// <summary>The label of the <see cref="sendPasswordTextBox"/> control on the form.</summary>
    private Label sendPasswordLabel;
    /// <summary>The label of the <see cref="sendConfirmPasswordTextBox"/> control on the form.</summary>
    private Label sendConfirmPasswordLabel;
    /// <summary>The label of the authority level radio buttons on the form.</summary>
    private Label authorityLevelLabel;
    /// <summary>The label of the <see cref="userLogin"/> control on the form.</summary>
    private Label userLoginLabel;
    /// <summary>The label of the <see cref="userPassword"/> control on the form.</summary>
    private Label userPasswordLabel;
    /// <summary>Label to identify <see cref="odbcLoginTextBox"/>.</summary>
    private Label odbcLoginLabel;
    /// <summary>The label of the <see cref="confirmUserPassword"/> control on the form.</summary>
    private Label confirmUserPasswordLabel;
    /// <summary>Label to identify <see cref="odbcPasswordTextBox"/>.</summary>
    private Label odbcPasswordLabel;
    /// <summary>Label to identify <see cref="odbcConfirmPasswordTextBox"/>.</summary>
    private Label odbcConfirmPasswordLabel;

    /// <summary>Information about the execution state of the send.</summary>
    private Label sendInfoLabel;
    /// <summary>Information about the execution state of the odbc data source access.</summary>
    private Label odbcInfoLabel;
    /// <summary>Label to identify <see cref="odbcNameTextBox"/>.</summary>
    private Label odbcNameLabel;
    /// <summary>The label of the user list.</summary>
    private Label label4;

    /// <summary>The button to change the data of the send authentication.</summary>
    private Button sendChangeButton;
    /// <summary>The button to open the panel with controls to enter or change the data of the send authentication.</summary>
    private Button sendOpenChangePanelButton;
    /// <summary>The button to change the data of the odbc data source access.</summary>
    private Button odbcChangeButton;
    /// <summary>The button to add new user.</summary>
    private Button addUserButton;
    /// <summary>The button to delete selected user.</summary>
    private Button deleteUserButton;
    /// <summary>The button to edit selected user.</summary>
    private Button modifyUserButton;
    /// <summary>The button to create new user - with the parameters from the controls.</summary>
    private Button createUserButton;
    /// <summary>The button to open the panel with controls to enter or change the data of the odbc data source access.</summary>
    private Button odbcOpenChangePanelButton;

    /// <summary>The text box for the login of the send authentication.</summary>
    private TextBox sendLoginTextBox;
    /// <summary>The text box for the password of the send authentication.</summary>
    private TextBox sendPasswordTextBox;
    /// <summary>The text box for the confirm password of the send authentication.</summary>
    private TextBox sendConfirmPasswordTextBox;
    /// <summary>The text box for the login of the odbc data source access.</summary>
    private TextBox odbcLoginTextBox;
    /// <summary>The text box for the password of the odbc data source access.</summary>
    private TextBox odbcPasswordTextBox;
    /// <summary>The text box for the confirm password of the odbc data source access.</summary>
    private TextBox odbcConfirmPasswordTextBox;
    /// <summary>The text box for the login of the user.</summary>
    private TextBox userLogin;
    /// <summary>The text box for the confirm password of the user.</summary>
    private TextBox confirmUserPassword;
    /// <summary>The text box for the old password of the user.</summary>
    private TextBox userOldPassword;
    /// <summary>The text box for the password of the user.</summary>
    private TextBox userPassword;
    /// <summary>The text box for the name of the database.</summary>
    private TextBox odbcNameTextBox;

    /// <summary>The form's panel for odbc authentication.</summary>
    private Panel panel1;
    /// <summary>The form's panel for send authentication.</summary>
    private Panel panel2;
    /// <summary>The form's panel for user.</summary>
    private Panel panel3;
    /// <summary>The form's panel with the authority level of the user.</summary>
    private Panel panel4;

    /// <summary>The radio button for a user with administrator privileges.</summary>
    private RadioButton adminRadioButton;
    /// <summary>The radio button for a user without administrator privileges.</summary>
    private RadioButton userRadioButton;

    /// <summary>The form's button to change the authority level of the user.</summary>
    private Button changeAuthLevelButton;
    /// <summary>The form's button to change the password of the user.</summary>
    private Button changePasswordButton;

    /// <summary>The form's tab control.</summary>
    private TabControl tabControl1;
    /// <summary>The form's tab for send authentication.</summary>
    private TabPage tabPage1;
    /// <summary>The form's tab for the administration of users.</summary>
    private TabPage tabPage2;
    /// <summary>The form's tab for odbc authentication.</summary>
    private TabPage tabPage3;

    /// <summary>The split container with the user list and the user controls.</summary>
    private SplitContainer splitContainer1;

    /// <summary>The form's menu bar.</summary>
    private MenuStrip menuStrip1;
    /// <summary>The form's menu - 'File'.</summary>
    private ToolStripMenuItem plikToolStripMenuItem;
    /// <summary>The menu item to display the tab with the send authentication data.</summary>
    private ToolStripMenuItem uwierzytelnianieWysyłkiToolStripMenuItem;
    /// <summary>The menu item to display the tab with the authentication data for the odbc data source access.</summary>
    private ToolStripMenuItem uwierzytelnianieBazyDanychToolStripMenuItem;
    /// <summary>The menu item to display the tab for the administration of users.</summary>
    private ToolStripMenuItem użytkownicyAplikacjiToolStripMenuItem;
    /// <summary>The menu item to close the form.</summary>
    private ToolStripMenuItem zamknijToolStripMenuItem;

    /// <summary>Separator of '<see cref="plikToolStripMenuItem"/>' menu.</summary>
    private ToolStripSeparator toolStripSeparator1;

    /// <summary>The form's list box.</summary>
    private ListBox userListBox;
    #endregion
    #endregion

    #region " Constructors and Destructors "

    /// <summary>
    /// Thrown by the constructor when Program.UserId has no entry in the administration data, so
    /// the form is never built without a resolved logged user.
    /// </summary>
    public class UserNotFoundException : Exception {
      public UserNotFoundException(string message) : base(message) { }
    }

    /// <summary>Creates a new form to edit administration data.</summary>
    public AdministrationForm() {
      // The controls must exist before the lines below set their text and visibility and remove
      // tab pages.
      InitializeComponent();
      this.m_AdminData = Program.AdministrationData;
      // Existence is checked before GetUser, so an unknown id ends in UserNotFoundException and
      // the constructor never goes on to read the user.
      if(!this.m_AdminData.UserExists(Program.UserId)) {
        throw new UserNotFoundException($"Nie znaleziono użytkownika \'{Program.UserId}\'.");
      }
      this.m_LoggedUser = this.m_AdminData.GetUser(Program.UserId);
      // Administrators get both credential tabs initialised. Everyone else loses them, keeping
      // only the user tab, where RefreshUserList shows just their own login.
      if(this.m_LoggedUser.AuthLevel == Classes.UserData.AuthorityLevel.Admin) {
        this.InitSendAuthenticationPanel();
        this.InitOdbcAuthenticationPanel();
      } else {
        this.uwierzytelnianieWysyłkiToolStripMenuItem.Visible = this.uwierzytelnianieBazyDanychToolStripMenuItem.Visible = false;
        // Once removed from TabPages, tabPage1 and tabPage3 cannot be shown; their menu items are
        // hidden too, so the select-tab handlers are not reachable.
        this.tabControl1.TabPages.Remove(this.tabPage1);
        this.tabControl1.TabPages.Remove(this.tabPage3);
        this.addUserButton.Visible = this.deleteUserButton.Visible = false;
      }
      // The list is filled last, after m_LoggedUser is set, because RefreshUserList branches on
      // that user's authority level.
      this.RefreshUserList();
    }
    #endregion

    #region " Methods "

    #region " Properties "

    /// <summary>
    /// A write-only helper that shows or hides the old-password box together with its label.
    /// </summary>
    private bool UserOldPasswordVisible {
      set => this.userOldPasswordLabel.Visible = this.userOldPassword.Visible = value;
    }

    /// <summary>
    /// A write-only helper that toggles the two edit-mode buttons together: Add mode hides them and
    /// Modify mode shows them.
    /// </summary>
    private bool UserChangeDataButtonsVisible {
      set => this.changePasswordButton.Visible = this.changeAuthLevelButton.Visible = value;
    }
    #endregion
    #region " Instance "

    /// <summary>
    /// Puts the send tab back in its closed state. The info label and the open button's caption
    /// depend on whether SendAuth is set; when it is, its WriteDate is shown. Called from the
    /// constructor and after each successful save.
    /// </summary>
    private void InitSendAuthenticationPanel() {
      if(this.m_AdminData.SendAuth==null) {
        this.sendInfoLabel.Text = $"Nie wprowadzono danych uwierzytelniających do systemu wysyłki.";
        this.sendOpenChangePanelButton.Text = "Wprowadź";
      } else {
        this.sendInfoLabel.Text = $"Data wprowadzenia danych uwierzytelniających do systemu wysyłki: {this.m_AdminData.SendAuth.WriteDate.ToString()}";
        this.sendOpenChangePanelButton.Text = "Zmień dane";
      }
      // Hiding the panel and enabling the open button reverses what
      // SendOpenChangePanelButton_Click did.
      this.panel2.Visible = false;
      this.sendOpenChangePanelButton.Enabled = true;
      // Emptying sendLoginTextBox raises its TextChanged handler, which disables sendChangeButton
      // until a login is typed again.
      this.sendLoginTextBox.Text = this.sendPasswordTextBox.Text = this.sendConfirmPasswordTextBox.Text = string.Empty;
    }

    /// <summary>
    /// Does the same reset as InitSendAuthenticationPanel, but for the ODBC tab and OdbcAuth.
    /// </summary>
    private void InitOdbcAuthenticationPanel() {
      if(this.m_AdminData.OdbcAuth==null) {
        this.odbcInfoLabel.Text = $"Nie wprowadzono danych uwierzytelniających do bazy danych.";
        this.odbcOpenChangePanelButton.Text = "Wprowadź";
      } else {
        this.odbcInfoLabel.Text = $"Data wprowadzenia danych uwierzytelniających do bazy danych: {this.m_AdminData.OdbcAuth.WriteDate.ToString()}";
        this.odbcOpenChangePanelButton.Text = "Zmień dane";
      }
      this.panel1.Visible = false;
      this.odbcOpenChangePanelButton.Enabled = true;
      // Emptying odbcNameTextBox raises OdbcNameTextBox_TextChanged, which disables
      // odbcChangeButton until a name is entered.
      this.odbcNameTextBox.Text = this.odbcLoginTextBox.Text = this.odbcPasswordTextBox.Text = this.odbcConfirmPasswordTextBox.Text = string.Empty;
    }

    /// <summary>Refreshes user list.</summary>
    private void RefreshUserList() {
      // Administrators see every entry of UserList. Any other user sees only their own login, and
      // only while it still exists in the data, so the list can end up empty.
      this.userListBox.Items.Clear();
      if(this.m_LoggedUser.AuthLevel == Classes.UserData.AuthorityLevel.Admin) {
        this.userListBox.Items.AddRange(this.m_AdminData.UserList);
      } else {
        if(this.m_AdminData.UserExists(this.m_LoggedUser.LoginAndPwd.Login)) {
          this.userListBox.Items.Add(this.m_LoggedUser.LoginAndPwd.Login);
        }
      }
    }

    /// <summary>Confirms the password in the form.</summary>
    /// <returns><see langword="true"/> - password was confirmed, otherwise <see langword="false"/>.</returns>
    private bool ConfirmUserPassword() {
      // string.Equals compares ordinally and is case-sensitive, so "Abc" and "abc" differ, while
      // two empty boxes count as a match.
      if(this.userPassword.Text.Equals(this.confirmUserPassword.Text)) {
        return true;
      } else {
        // The message names both fields through their label texts, so renaming a label changes the
        // message too.
        MessageBox.Show($"Wartości w polach \'{this.userPasswordLabel.Text}\' i \'{this.confirmUserPasswordLabel.Text}\' muszą być takie same.");
        return false;
      }
    }

    /// <summary>Clears user controls of the form.</summary>
    private void ClearUserControls() {
      // Both radio buttons are also unchecked, so no authority level stays chosen, and
      // EnableUserSaveButtons disables create and change-level until one is picked.
      this.userLogin.Text = this.userOldPassword.Text = this.userPassword.Text = this.confirmUserPassword.Text = string.Empty;
      this.userRadioButton.Checked = this.adminRadioButton.Checked = false;
    }

    /// <summary>Set 'enabled' property of save buttons.</summary>
    private void EnableUserSaveButtons() {
      // Create and change-level need a login and a chosen level; change-password needs only the
      // login. Example: login "abc" with no radio button checked gives enable = false, yet
      // changePasswordButton is enabled.
      bool enable = !string.IsNullOrEmpty(this.userLogin.Text) && (this.userRadioButton.Checked || this.adminRadioButton.Checked);
      this.createUserButton.Enabled = this.changeAuthLevelButton.Enabled = enable;
      this.changePasswordButton.Enabled = !string.IsNullOrEmpty(this.userLogin.Text);
    }
    #endregion
    #region " Event Handlers "

    #region " Form "

    /// <summary>Closes form.</summary>
    private void CloseMenuItem_Click(object sender,EventArgs e) => this.Close();
    #endregion
    #region " Send Authentication "

    /// <summary>Shows the send authentication panel.</summary>
    private void FileMenuShowSendAuthenticationTabItem_Click(object sender,EventArgs e) => this.tabControl1.SelectedTab = this.tabPage1;

    /// <summary>Shows the user management tab.</summary>
    private void FileMenuShowUsersItem_Click(object sender,EventArgs e) => this.tabControl1.SelectedTab = this.tabPage2;

    /// <summary>Opens the change panel for the send authentication.</summary>
    private void SendOpenChangePanelButton_Click(object sender,EventArgs e) {
      // The open button is disabled while the panel is visible, and only
      // InitSendAuthenticationPanel enables it again.
      this.panel2.Visible = true;
      this.sendOpenChangePanelButton.Enabled = false;
    }

    /// <summary>Enables the change button in the send authentication panel if the <see cref="sendLoginTextBox"/> is not empty.</summary>
    private void SendLoginTextBox_TextChanged(object sender,EventArgs e) => this.sendChangeButton.Enabled = !string.IsNullOrEmpty(this.sendLoginTextBox.Text);

    /// <summary>Changes the send authentication data.</summary>
    private void SendChangeButton_Click(object sender,EventArgs e) {
      // The password pair must match exactly. On a mismatch nothing is stored, and the panel stays
      // open with the typed values.
      if(!this.sendPasswordTextBox.Text.Equals(this.sendConfirmPasswordTextBox.Text)) {
        MessageBox.Show($"Wartości w polach \'{this.sendPasswordLabel.Text}\' i \'{this.sendConfirmPasswordLabel.Text}\' muszą być takie same.");
      } else {
        // A new SendAuthData replaces any earlier one. Save then writes out the administration
        // data before the panel is reset.
        this.m_AdminData.SendAuth = new Classes.SendAuthData(this.sendLoginTextBox.Text,this.sendPasswordTextBox.Text);
        this.m_AdminData.Save();
        MessageBox.Show("Dane zostały zapisane.");
        this.InitSendAuthenticationPanel();
      }
    }
    #endregion
    #region " User Management "

    /// <summary>Prepares the user controls to add a new user.</summary>
    private void AddUserButton_Click(object sender,EventArgs e) {
      // Switches the right pane to create mode: the controls are cleared, the old-password field
      // is hidden, the login becomes editable and only createUserButton is shown. Clearing raises
      // the change handlers, so createUserButton stays disabled until a login and a level are
      // given.
      this.ClearUserControls();
      this.UserOldPasswordVisible = false;
      this.userPasswordLabel.Text = "Hasło";
      this.userLogin.ReadOnly = false;
      this.createUserButton.Visible = true;
      this.UserChangeDataButtonsVisible = false;
      this.splitContainer1.Panel2Collapsed = false;
    }

    /// <summary>Enables the 'modify' and 'delete' buttons if the selected index is greater or equal than zero.</summary>
    private void UserList_SelectedIndexChanged(object sender,EventArgs e) => this.modifyUserButton.Enabled = this.deleteUserButton.Enabled = this.userListBox.SelectedIndex >= 0;

    /// <summary>Prepares the user controls to edit a user.</summary>
    private void ModifyUserButton_Click(object sender,EventArgs e) {
      // Returns without changing anything when no list entry is selected.
      if(this.userListBox.SelectedIndex<0) {
        return;
      }
      string userName = this.userListBox.SelectedItem.ToString();
      // Edit mode depends on who is logged in. Administrators can edit any user, do not give an
      // old password and can set the level. Non-admins must enter the old password, and the level
      // controls are hidden from them.
      bool adminLevel = this.m_LoggedUser.AuthLevel == Classes.UserData.AuthorityLevel.Admin;
      this.ClearUserControls();
      this.UserOldPasswordVisible = !adminLevel;
      this.userPasswordLabel.Text = "Nowe hasło";
      this.userLogin.ReadOnly = true;
      // The login is set after ClearUserControls, so its TextChanged handler runs and enables
      // changePasswordButton.
      this.userLogin.Text = userName;
      this.createUserButton.Visible = false;
      this.UserChangeDataButtonsVisible = true;
      if(adminLevel) {
        // Checks the radio button that matches the stored level. A level other than Admin or User
        // leaves both unchecked, which keeps changeAuthLevelButton disabled.
        switch(this.m_AdminData.GetUserAuthLevel(userName)) {
          case Classes.UserData.AuthorityLevel.Admin:
            this.adminRadioButton.Checked = true;
            break;
          case Classes.UserData.AuthorityLevel.User:
            this.userRadioButton.Checked = true;
            break;
        }
      } else {
        this.panel4.Visible = this.changeAuthLevelButton.Visible = false;
      }
      // The right pane is opened only after it has been set up, so it never shows stale values.
      this.splitContainer1.Panel2Collapsed = false;
    }

    /// <summary>Deletes selected user from the list box.</summary>
    private void DeleteUserButton_Click(object sender,EventArgs e) {
      // Returns when nothing is selected, so SelectedItem is only read when an entry is chosen.
      if(this.userListBox.SelectedIndex<0) {
        return;
      }
      string userName = this.userListBox.SelectedItem.ToString();
      // The name is looked up again in the data before the user is asked to confirm.
      if(!this.m_AdminData.UserExists(userName)) {
        MessageBox.Show($"Brak użytkownika o nazwie '{userName}'.");
      } else {
        if(MessageBox.Show($"Czy na pewno usunąć użytkownika '{userName}'?","",MessageBoxButtons.YesNo)==DialogResult.Yes) {
          // IsLastAdmin is checked only after the user answers Yes. Deleting the sole
          // administrator is refused, so at least one administrator always remains.
          if(this.m_AdminData.IsLastAdmin(userName)) {
            MessageBox.Show($"Nie można usunąć użytkownika '{userName}', gdyż jest on jedynym administratorem.");
          } else {
            // The deletion is saved at once. If the deleted login belongs to the logged user, a
            // message is shown and Application.Exit is called.
            this.m_AdminData.DeleteUser(userName);
            this.m_AdminData.Save();
            if(this.m_LoggedUser.LoginAndPwd.Login.Equals(userName)) {
              MessageBox.Show("Nastąpiło usunięcie zalogowanego użytkownika. Aplikacja zostanie zamknięta.");
              Application.Exit();
            }
            this.RefreshUserList();
            // The edit pane is collapsed because the user it showed has been removed.
            this.splitContainer1.Panel2Collapsed = true;
          }
        }
      }
    }

    /// <summary>Change the password of the user.</summary>
    private void ChangePasswordButton_Click(object sender,EventArgs e) {
      // Works on the login shown in the edit pane, not on the current list selection.
      string userName = this.userLogin.Text;
      if(this.m_AdminData.UserExists(userName)) {
        // Only non-admins have to prove the old password; an administrator sets a new password for
        // anyone without it.
        if(this.m_LoggedUser.AuthLevel != Classes.UserData.AuthorityLevel.Admin) {
          if(!this.m_AdminData.IsUserPasswordCorrect(userName,this.userOldPassword.Text)) {
            MessageBox.Show($"Podano błędną wartość w polu '{this.userOldPasswordLabel.Text}'.");
            return;
          }
        }
        // The new password and its confirmation must match; two empty boxes pass this check.
        if(this.ConfirmUserPassword()) {
          this.m_AdminData.SetUserPassword(userName,this.userPassword.Text);
          this.m_AdminData.Save();
          MessageBox.Show("Hasło zostało zmienione.");
        }
      } else {
        MessageBox.Show($"Brak użytkownika o nazwie '{userName}'.");
      }
    }

    /// <summary>Change the authority level of the user.</summary>
    private void ChangeAuthLevelButton_Click(object sender,EventArgs e) {
      string userName = this.userLogin.Text;
      if(this.m_AdminData.UserExists(userName)) {
        // The level comes from adminRadioButton alone: checked means Admin, anything else means
        // User.
        if(this.adminRadioButton.Checked) {
          this.m_AdminData.SetUserAuthLevel(userName,Classes.UserData.AuthorityLevel.Admin);
        } else {
          // Demoting the only administrator is refused, and the early return skips Save. Promoting
          // needs no such check.
          if(this.m_AdminData.IsLastAdmin(userName)) {
            MessageBox.Show($"Nie można zmienić poziomu uprawnień użytkownika '{userName}', gdyż jest on jedynym administratorem.");
            return;
          } else {
            this.m_AdminData.SetUserAuthLevel(userName,Classes.UserData.AuthorityLevel.User);
          }
        }
        // Save runs only on the two successful paths.
        this.m_AdminData.Save();
        MessageBox.Show("Poziom uprawnień został zmieniony.");
      } else {
        MessageBox.Show($"Brak użytkownika o nazwie '{userName}'.");
      }
    }

    /// <summary>Creates a new user with the parameters from the controls.</summary>
    private void CreateUserButton_Click(object sender,EventArgs e) {
      // A login already in the data is refused before the passwords are checked.
      string userName = this.userLogin.Text;
      if(this.m_AdminData.UserExists(userName)) {
        MessageBox.Show($"Użytkownik o identyfikatorze '{userName}' już istnieje.");
      } else {
        if(this.ConfirmUserPassword()) {
          Classes.UserData.AuthorityLevel level;
          // createUserButton is enabled only when a radio button is checked, so the else branch
          // stands for userRadioButton.
          if(this.adminRadioButton.Checked) {
            level = Classes.UserData.AuthorityLevel.Admin;
          } else {
            level = Classes.UserData.AuthorityLevel.User;
          }
          this.m_AdminData.AddUser(userName,this.userPassword.Text,level);
          this.m_AdminData.Save();
          // Reloads the list so it shows the new login, then collapses the pane. The controls keep
          // their text until the next Add or Modify clears them.
          this.RefreshUserList();
          this.splitContainer1.Panel2Collapsed = true;
        }
      }
    }
    /// <summary>
    /// Changes to the login and to both radio buttons all go through EnableUserSaveButtons, so the
    /// button state follows every input.
    /// </summary>
    private void UserLogin_TextChanged(object sender,EventArgs e) => this.EnableUserSaveButtons();
    #endregion
    #region " Odbc Authentication "

    /// <summary>Shows the ODBC authentication panel.</summary>
    private void ShowOdbcAuthenticationMenuItem_Click(object sender,EventArgs e) => this.tabControl1.SelectedTab = this.tabPage3;

    /// <summary>Opens the change panel for the odbc data source access.</summary>
    private void OdbcOpenChangePanelButton_Click(object sender,EventArgs e) {
      // Mirrors the send tab: the open button stays disabled until InitOdbcAuthenticationPanel
      // runs after a save.
      this.panel1.Visible = true;
      this.odbcOpenChangePanelButton.Enabled = false;
    }

    /// <summary>Enables the change button in the odbc data source access panel if the <see cref="odbcNameTextBox"/> is not empty.</summary>
    private void OdbcNameTextBox_TextChanged(object sender,EventArgs e) => this.odbcChangeButton.Enabled = !string.IsNullOrEmpty(this.odbcNameTextBox.Text);

    /// <summary>Changes the odbc data source access.</summary>
    private void OdbcChangeButton_Click(object sender,EventArgs e) {
      // With an empty login, only the data source name is stored. If a password was typed, a
      // Yes/No prompt says it will be ignored; any answer other than Yes returns without saving.
      if(string.IsNullOrEmpty(this.odbcLoginTextBox.Text)) {
        if(!string.IsNullOrEmpty(this.odbcPasswordTextBox.Text)||!string.IsNullOrEmpty(this.odbcConfirmPasswordTextBox.Text)) {
          DialogResult result = MessageBox.Show($"Nie wprowadzono wartości w polu '{this.odbcLoginLabel.Text}', zatem wartości w polach '{this.odbcPasswordLabel.Text}' i '{this.odbcConfirmPasswordLabel.Text}' zostaną pominięte.{Environment.NewLine}{Environment.NewLine}Kontynuować?","",MessageBoxButtons.YesNo);
          if(result!=DialogResult.Yes) {
            return;
          }
        }
        this.m_AdminData.OdbcAuth = new Classes.OdbcData(this.odbcNameTextBox.Text);
      } else {
        // With a login, the password pair must match before the name, login and password are
        // stored together.
        if(!this.odbcPasswordTextBox.Text.Equals(this.odbcConfirmPasswordTextBox.Text)) {
          MessageBox.Show($"Wartości w polach '{this.odbcPasswordLabel.Text}' i '{this.odbcConfirmPasswordLabel.Text}' muszą być takie same.");
          return;
        }
        this.m_AdminData.OdbcAuth = new Classes.OdbcData(this.odbcNameTextBox.Text,this.odbcLoginTextBox.Text,this.odbcPasswordTextBox.Text);
      }
      // Both branches end here: the data is saved, the user is told, and the tab returns to its
      // closed state.
      this.m_AdminData.Save();
      MessageBox.Show("Dane zostały zapisane.");
      this.InitOdbcAuthenticationPanel();
    }
    #endregion
    /// <summary>
    /// Switching the selection changes both radio buttons, so both handlers can run; each one
    /// re-evaluates the buttons.
    /// </summary>
    private void UserRadioButton_CheckedChanged(object sender,EventArgs e) => this.EnableUserSaveButtons();
    private void AdminRadioButton_CheckedChanged(object sender,EventArgs e) => this.EnableUserSaveButtons();

    #endregion
    #endregion

    #region " Component Designer Generated "

    #region " Dispose "

    /// <summary>Clean up any resources being used.</summary>
    protected override void Dispose(bool disposing) {
      // Managed components are released only when called with disposing true; base.Dispose always
      // runs afterwards.
      if(disposing) {
        if(this.components!=null)
          this.components.Dispose();
      }
      base.Dispose(disposing);
    }
    #endregion

    #region " InitializeComponent "

    /// <summary>This method is required for Windows Forms designer support. Do not change the content of this method using the code editor.</summary>
    private void InitializeComponent() {
      var resources = new System.ComponentModel.ComponentResourceManager(typeof(AdministrationForm));
      this.sendLoginTextBox = new TextBox();
      this.sendPasswordTextBox = new TextBox();
      this.sendConfirmPasswordTextBox = new TextBox();
      this.sendLoginLabel = new Label();
      this.sendPasswordLabel = new Label();
      this.sendConfirmPasswordLabel = new Label();
      this.sendChangeButton = new Button();
      this.sendInfoLabel = new Label();
      this.sendOpenChangePanelButton = new Button();
      this.panel2 = new Panel();
      this.tabControl1 = new TabControl();
      this.tabPage1 = new TabPage();
      this.tabPage2 = new TabPage();
      this.splitContainer1 = new System.Windows.Forms.SplitContainer();
      this.label4 = new Label();
      this.modifyUserButton = new Button();
      this.deleteUserButton = new Button();
      this.addUserButton = new Button();
      this.userListBox = new ListBox();
      this.changeAuthLevelButton = new Button();
      this.panel4 = new Panel();
      this.authorityLevelLabel = new Label();
      this.adminRadioButton = new RadioButton();
      this.userRadioButton = new RadioButton();
      this.createUserButton = new Button();
      this.panel3 = new Panel();
      this.userOldPasswordLabel = new Label();
      this.userOldPassword = new TextBox();
      this.userLoginLabel = new Label();
      this.userPasswordLabel = new Label();
      this.userLogin = new TextBox();
      this.confirmUserPasswordLabel = new Label();
      this.confirmUserPassword = new TextBox();
      this.userPassword = new TextBox();
      this.changePasswordButton = new Button();
      this.tabPage3 = new TabPage();
      this.odbcOpenChangePanelButton = new Button();
      this.odbcInfoLabel = new Label();
      this.panel1 = new Panel();
      this.odbcNameLabel = new Label();
      this.odbcNameTextBox = new TextBox();
      this.odbcLoginLabel = new Label();
      this.odbcPasswordLabel = new Label();
      this.odbcLoginTextBox = new TextBox();
      this.odbcConfirmPasswordLabel = new Label();
      this.odbcConfirmPasswordTextBox = new TextBox();
      this.odbcPasswordTextBox = new TextBox();
      this.odbcChangeButton = new Button();
      this.menuStrip1 = new MenuStrip();
      this.plikToolStripMenuItem = new ToolStripMenuItem();
      this.uwierzytelnianieWysyłkiToolStripMenuItem = new ToolStripMenuItem();
      this.użytkownicyAplikacjiToolStripMenuItem = new ToolStripMenuItem();
      this.uwierzytelnianieBazyDanychToolStripMenuItem = new ToolStripMenuItem();
      this.toolStripSeparator1 = new ToolStripSeparator();
      this.zamknijToolStripMenuItem = new ToolStripMenuItem();
      this.panel2.SuspendLayout();
      this.tabControl1.SuspendLayout();
      this.tabPage1.SuspendLayout();
      this.tabPage2.SuspendLayout();
      this.splitContainer1.Panel1.SuspendLayout();
      this.splitContainer1.Panel2.SuspendLayout();
      this.splitContainer1.SuspendLayout();
      this.panel4.SuspendLayout();
      this.panel3.SuspendLayout();
      this.tabPage3.SuspendLayout();
      this.panel1.SuspendLayout();
      this.menuStrip1.SuspendLayout();
      this.SuspendLayout();
      // 
      // sendLoginTextBox
      // 
      resources.ApplyResources(this.sendLoginTextBox,"sendLoginTextBox");
      this.sendLoginTextBox.Name = "sendLoginTextBox";
      this.sendLoginTextBox.TextChanged += new System.EventHandler(this.SendLoginTextBox_TextChanged);
      // 
      // sendPasswordTextBox
      // 
      resources.ApplyResources(this.sendPasswordTextBox,"sendPasswordTextBox");
      this.sendPasswordTextBox.Name = "sendPasswordTextBox";
      this.sendPasswordTextBox.Tag = "5";
      this.sendPasswordTextBox.UseSystemPasswordChar = true;
      // 
      // sendConfirmPasswordTextBox
      // 
      resources.ApplyResources(this.sendConfirmPasswordTextBox,"sendConfirmPasswordTextBox");
      this.sendConfirmPasswordTextBox.Name = "sendConfirmPasswordTextBox";
      this.sendConfirmPasswordTextBox.Tag = "5";
      this.sendConfirmPasswordTextBox.UseSystemPasswordChar = true;
      // 
      // sendLoginLabel
      // 
      resources.ApplyResources(this.sendLoginLabel,"sendLoginLabel");
      this.sendLoginLabel.Name = "sendLoginLabel";
      // 
      // sendPasswordLabel
      // 
      resources.ApplyResources(this.sendPasswordLabel,"sendPasswordLabel");
      this.sendPasswordLabel.Name = "sendPasswordLabel";
      // 
      // sendConfirmPasswordLabel
      // 
      resources.ApplyResources(this.sendConfirmPasswordLabel,"sendConfirmPasswordLabel");
      this.sendConfirmPasswordLabel.Name = "sendConfirmPasswordLabel";
      // 
      // sendChangeButton
      // 
      resources.ApplyResources(this.sendChangeButton,"sendChangeButton");
      this.sendChangeButton.Name = "sendChangeButton";
      this.sendChangeButton.UseVisualStyleBackColor = true;
      this.sendChangeButton.Click += new System.EventHandler(this.SendChangeButton_Click);
      // 
      // sendInfoLabel
      // 
      resources.ApplyResources(this.sendInfoLabel,"sendInfoLabel");
      this.sendInfoLabel.Name = "sendInfoLabel";
      // 
      // sendOpenChangePanelButton
      // 
      resources.ApplyResources(this.sendOpenChangePanelButton,"sendOpenChangePanelButton");
      this.sendOpenChangePanelButton.Name = "sendOpenChangePanelButton";
      this.sendOpenChangePanelButton.UseVisualStyleBackColor = true;
      this.sendOpenChangePanelButton.Click += new System.EventHandler(this.SendOpenChangePanelButton_Click);
      // 
      // panel2
      // 
      this.panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.panel2.Controls.Add(this.sendLoginLabel);
      this.panel2.Controls.Add(this.sendPasswordLabel);
      this.panel2.Controls.Add(this.sendLoginTextBox);
      this.panel2.Controls.Add(this.sendConfirmPasswordLabel);
      this.panel2.Controls.Add(this.sendConfirmPasswordTextBox);
      this.panel2.Controls.Add(this.sendPasswordTextBox);
      this.panel2.Controls.Add(this.sendChangeButton);
      resources.ApplyResources(this.panel2,"panel2");
      this.panel2.Name = "panel2";
      // 
      // tabControl1
      // 
      this.tabControl1.Controls.Add(this.tabPage1);
      this.tabControl1.Controls.Add(this.tabPage2);
      this.tabControl1.Controls.Add(this.tabPage3);
      resources.ApplyResources(this.tabControl1,"tabControl1");
      this.tabControl1.Name = "tabControl1";
      this.tabControl1.SelectedIndex = 0;
      // 
      // tabPage1
      // 
      this.tabPage1.BackColor = System.Drawing.SystemColors.ButtonFace;
      this.tabPage1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.tabPage1.Controls.Add(this.sendOpenChangePanelButton);
      this.tabPage1.Controls.Add(this.sendInfoLabel);
      this.tabPage1.Controls.Add(this.panel2);
      resources.ApplyResources(this.tabPage1,"tabPage1");
      this.tabPage1.Name = "tabPage1";
      // 
      // tabPage2
      // 
      this.tabPage2.BackColor = System.Drawing.SystemColors.ButtonFace;
      this.tabPage2.Controls.Add(this.splitContainer1);
      resources.ApplyResources(this.tabPage2,"tabPage2");
      this.tabPage2.Name = "tabPage2";
      // 
      // splitContainer1
      // 
      this.splitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      resources.ApplyResources(this.splitContainer1,"splitContainer1");
      this.splitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1;
      this.splitContainer1.Name = "splitContainer1";
      // 
      // splitContainer1.Panel1
      // 
      this.splitContainer1.Panel1.Controls.Add(this.label4);
      this.splitContainer1.Panel1.Controls.Add(this.modifyUserButton);
      this.splitContainer1.Panel1.Controls.Add(this.deleteUserButton);
      this.splitContainer1.Panel1.Controls.Add(this.addUserButton);
      this.splitContainer1.Panel1.Controls.Add(this.userListBox);
      // 
      // splitContainer1.Panel2
      // 
      this.splitContainer1.Panel2.Controls.Add(this.changeAuthLevelButton);
      this.splitContainer1.Panel2.Controls.Add(this.panel4);
      this.splitContainer1.Panel2.Controls.Add(this.createUserButton);
      this.splitContainer1.Panel2.Controls.Add(this.panel3);
      this.splitContainer1.Panel2.Controls.Add(this.changePasswordButton);
      this.splitContainer1.Panel2Collapsed = true;
      // 
      // label4
      // 
      resources.ApplyResources(this.label4,"label4");
      this.label4.Name = "label4";
      // 
      // modifyUserButton
      // 
      resources.ApplyResources(this.modifyUserButton,"modifyUserButton");
      this.modifyUserButton.Name = "modifyUserButton";
      this.modifyUserButton.UseVisualStyleBackColor = true;
      this.modifyUserButton.Click += new System.EventHandler(this.ModifyUserButton_Click);
      // 
      // deleteUserButton
      // 
      resources.ApplyResources(this.deleteUserButton,"deleteUserButton");
      this.deleteUserButton.Name = "deleteUserButton";
      this.deleteUserButton.UseVisualStyleBackColor = true;
      this.deleteUserButton.Click += new System.EventHandler(this.DeleteUserButton_Click);
      // 
      // addUserButton
      // 
      resources.ApplyResources(this.addUserButton,"addUserButton");
      this.addUserButton.Name = "addUserButton";
      this.addUserButton.UseVisualStyleBackColor = true;
      this.addUserButton.Click += new System.EventHandler(this.AddUserButton_Click);
      // 
      // userListBox
      // 
      this.userListBox.FormattingEnabled = true;
      resources.ApplyResources(this.userListBox,"userListBox");
      this.userListBox.Name = "userListBox";
      this.userListBox.Sorted = true;
      this.userListBox.SelectedIndexChanged += new System.EventHandler(this.UserList_SelectedIndexChanged);
      // 
      // changeAuthLevelButton
      // 
      resources.ApplyResources(this.changeAuthLevelButton,"changeAuthLevelButton");
      this.changeAuthLevelButton.Name = "changeAuthLevelButton";
      this.changeAuthLevelButton.UseVisualStyleBackColor = true;
      this.changeAuthLevelButton.Click += new System.EventHandler(this.ChangeAuthLevelButton_Click);
      // 
      // panel4
      // 
      this.panel4.Controls.Add(this.authorityLevelLabel);
      this.panel4.Controls.Add(this.adminRadioButton);
      this.panel4.Controls.Add(this.userRadioButton);
      resources.ApplyResources(this.panel4,"panel4");
      this.panel4.Name = "panel4";
      // 
      // authorityLevelLabel
      // 
      resources.ApplyResources(this.authorityLevelLabel,"authorityLevelLabel");
      this.authorityLevelLabel.Name = "authorityLevelLabel";
      // 
      // adminRadioButton
      // 
      resources.ApplyResources(this.adminRadioButton,"adminRadioButton");
      this.adminRadioButton.Name = "adminRadioButton";
      this.adminRadioButton.TabStop = true;
      this.adminRadioButton.UseVisualStyleBackColor = true;
      this.adminRadioButton.CheckedChanged += new System.EventHandler(this.AdminRadioButton_CheckedChanged);
      // 
      // userRadioButton
      // 
      resources.ApplyResources(this.userRadioButton,"userRadioButton");
      this.userRadioButton.Name = "userRadioButton";
      this.userRadioButton.TabStop = true;
      this.userRadioButton.UseVisualStyleBackColor = true;
      this.userRadioButton.CheckedChanged += new System.EventHandler(this.UserRadioButton_CheckedChanged);
      // 
      // createUserButton
      // 
      resources.ApplyResources(this.createUserButton,"createUserButton");
      this.createUserButton.Name = "createUserButton";
      this.createUserButton.UseVisualStyleBackColor = true;
      this.createUserButton.Click += new System.EventHandler(this.CreateUserButton_Click);
      // 
      // panel3
      // 
      this.panel3.Controls.Add(this.userOldPasswordLabel);
      this.panel3.Controls.Add(this.userOldPassword);
      this.panel3.Controls.Add(this.userLoginLabel);
      this.panel3.Controls.Add(this.userPasswordLabel);
      this.panel3.Controls.Add(this.userLogin);
      this.panel3.Controls.Add(this.confirmUserPasswordLabel);
      this.panel3.Controls.Add(this.confirmUserPassword);
      this.panel3.Controls.Add(this.userPassword);
      resources.ApplyResources(this.panel3,"panel3");
      this.panel3.Name = "panel3";
      // 
      // userOldPasswordLabel
      // 
      resources.ApplyResources(this.userOldPasswordLabel,"userOldPasswordLabel");
      this.userOldPasswordLabel.Name = "userOldPasswordLabel";
      // 
      // userOldPassword
      // 
      resources.ApplyResources(this.userOldPassword,"userOldPassword");
      this.userOldPassword.Name = "userOldPassword";
      this.userOldPassword.UseSystemPasswordChar = true;
      // 
      // userLoginLabel
      // 
      resources.ApplyResources(this.userLoginLabel,"userLoginLabel");
      this.userLoginLabel.Name = "userLoginLabel";
      // 
      // userPasswordLabel
      // 
      resources.ApplyResources(this.userPasswordLabel,"userPasswordLabel");
      this.userPasswordLabel.Name = "userPasswordLabel";
      // 
      // userLogin
      // 
      resources.ApplyResources(this.userLogin,"userLogin");
      this.userLogin.Name = "userLogin";
      this.userLogin.TextChanged += new System.EventHandler(this.UserLogin_TextChanged);
      // 
      // confirmUserPasswordLabel
      // 
      resources.ApplyResources(this.confirmUserPasswordLabel,"confirmUserPasswordLabel");
      this.confirmUserPasswordLabel.Name = "confirmUserPasswordLabel";
      // 
      // confirmUserPassword
      // 
      resources.ApplyResources(this.confirmUserPassword,"confirmUserPassword");
      this.confirmUserPassword.Name = "confirmUserPassword";
      this.confirmUserPassword.Tag = "5";
      this.confirmUserPassword.UseSystemPasswordChar = true;
      // 
      // userPassword
      // 
      resources.ApplyResources(this.userPassword,"userPassword");
      this.userPassword.Name = "userPassword";
      this.userPassword.Tag = "5";
      this.userPassword.UseSystemPasswordChar = true;
      // 
      // changePasswordButton
      // 
      resources.ApplyResources(this.changePasswordButton,"changePasswordButton");
      this.changePasswordButton.Name = "changePasswordButton";
      this.changePasswordButton.UseVisualStyleBackColor = true;
      this.changePasswordButton.Click += new System.EventHandler(this.ChangePasswordButton_Click);
      // 
      // tabPage3
      // 
      this.tabPage3.BackColor = System.Drawing.SystemColors.ButtonFace;
      this.tabPage3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.tabPage3.Controls.Add(this.odbcOpenChangePanelButton);
      this.tabPage3.Controls.Add(this.odbcInfoLabel);
      this.tabPage3.Controls.Add(this.panel1);
      resources.ApplyResources(this.tabPage3,"tabPage3");
      this.tabPage3.Name = "tabPage3";
      // 
      // odbcOpenChangePanelButton
      // 
      resources.ApplyResources(this.odbcOpenChangePanelButton,"odbcOpenChangePanelButton");
      this.odbcOpenChangePanelButton.Name = "odbcOpenChangePanelButton";
      this.odbcOpenChangePanelButton.UseVisualStyleBackColor = true;
      this.odbcOpenChangePanelButton.Click += new System.EventHandler(this.OdbcOpenChangePanelButton_Click);
      // 
      // odbcInfoLabel
      // 
      resources.ApplyResources(this.odbcInfoLabel,"odbcInfoLabel");
      this.odbcInfoLabel.Name = "odbcInfoLabel";
      // 
      // panel1
      // 
      this.panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
      this.panel1.Controls.Add(this.odbcNameLabel);
      this.panel1.Controls.Add(this.odbcNameTextBox);
      this.panel1.Controls.Add(this.odbcLoginLabel);
      this.panel1.Controls.Add(this.odbcPasswordLabel);
      this.panel1.Controls.Add(this.odbcLoginTextBox);
      this.panel1.Controls.Add(this.odbcConfirmPasswordLabel);
      this.panel1.Controls.Add(this.odbcConfirmPasswordTextBox);
      this.panel1.Controls.Add(this.odbcPasswordTextBox);
      this.panel1.Controls.Add(this.odbcChangeButton);
      resources.ApplyResources(this.panel1,"panel1");
      this.panel1.Name = "panel1";
      // 
      // odbcNameLabel
      // 
      resources.ApplyResources(this.odbcNameLabel,"odbcNameLabel");
      this.odbcNameLabel.Name = "odbcNameLabel";
      // 
      // odbcNameTextBox
      // 
      resources.ApplyResources(this.odbcNameTextBox,"odbcNameTextBox");
      this.odbcNameTextBox.Name = "odbcNameTextBox";
      this.odbcNameTextBox.TextChanged += new System.EventHandler(this.OdbcNameTextBox_TextChanged);
      // 
      // odbcLoginLabel
      // 
      resources.ApplyResources(this.odbcLoginLabel,"odbcLoginLabel");
      this.odbcLoginLabel.Name = "odbcLoginLabel";
      // 
      // odbcPasswordLabel
      // 
      resources.ApplyResources(this.odbcPasswordLabel,"odbcPasswordLabel");
      this.odbcPasswordLabel.Name = "odbcPasswordLabel";
      // 
      // odbcLoginTextBox
      // 
      resources.ApplyResources(this.odbcLoginTextBox,"odbcLoginTextBox");
      this.odbcLoginTextBox.Name = "odbcLoginTextBox";
      // 
      // odbcConfirmPasswordLabel
      // 
      resources.ApplyResources(this.odbcConfirmPasswordLabel,"odbcConfirmPasswordLabel");
      this.odbcConfirmPasswordLabel.Name = "odbcConfirmPasswordLabel";
      // 
      // odbcConfirmPasswordTextBox
      // 
      resources.ApplyResources(this.odbcConfirmPasswordTextBox,"odbcConfirmPasswordTextBox");
      this.odbcConfirmPasswordTextBox.Name = "odbcConfirmPasswordTextBox";
      this.odbcConfirmPasswordTextBox.Tag = "5";
      this.odbcConfirmPasswordTextBox.UseSystemPasswordChar = true;
      // 
      // odbcPasswordTextBox
      // 
      resources.ApplyResources(this.odbcPasswordTextBox,"odbcPasswordTextBox");
      this.odbcPasswordTextBox.Name = "odbcPasswordTextBox";
      this.odbcPasswordTextBox.Tag = "5";
      this.odbcPasswordTextBox.UseSystemPasswordChar = true;
      // 
      // odbcChangeButton
      // 
      resources.ApplyResources(this.odbcChangeButton,"odbcChangeButton");
      this.odbcChangeButton.Name = "odbcChangeButton";
      this.odbcChangeButton.UseVisualStyleBackColor = true;
      this.odbcChangeButton.Click += new System.EventHandler(this.OdbcChangeButton_Click);
      // 
      // menuStrip1
      // 
      this.menuStrip1.Items.AddRange(new ToolStripItem[] {this.plikToolStripMenuItem});
      resources.ApplyResources(this.menuStrip1,"menuStrip1");
      this.menuStrip1.Name = "menuStrip1";
      this.menuStrip1.RenderMode = ToolStripRenderMode.System;
      // 
      // plikToolStripMenuItem
      // 
      this.plikToolStripMenuItem.DropDownItems.AddRange(new ToolStripItem[] {this.uwierzytelnianieWysyłkiToolStripMenuItem,this.użytkownicyAplikacjiToolStripMenuItem,this.uwierzytelnianieBazyDanychToolStripMenuItem,this.toolStripSeparator1,this.zamknijToolStripMenuItem});
      this.plikToolStripMenuItem.Name = "plikToolStripMenuItem";
      resources.ApplyResources(this.plikToolStripMenuItem,"plikToolStripMenuItem");
      // 
      // uwierzytelnianieWysyłkiToolStripMenuItem
      // 
      this.uwierzytelnianieWysyłkiToolStripMenuItem.Name = "uwierzytelnianieWysyłkiToolStripMenuItem";
      resources.ApplyResources(this.uwierzytelnianieWysyłkiToolStripMenuItem,"uwierzytelnianieWysyłkiToolStripMenuItem");
      this.uwierzytelnianieWysyłkiToolStripMenuItem.Click += new System.EventHandler(this.FileMenuShowSendAuthenticationTabItem_Click);
      // 
      // użytkownicyAplikacjiToolStripMenuItem
      // 
      this.użytkownicyAplikacjiToolStripMenuItem.Name = "użytkownicyAplikacjiToolStripMenuItem";
      resources.ApplyResources(this.użytkownicyAplikacjiToolStripMenuItem,"użytkownicyAplikacjiToolStripMenuItem");
      this.użytkownicyAplikacjiToolStripMenuItem.Click += new System.EventHandler(this.FileMenuShowUsersItem_Click);
      // 
      // uwierzytelnianieBazyDanychToolStripMenuItem
      // 
      this.uwierzytelnianieBazyDanychToolStripMenuItem.Name = "uwierzytelnianieBazyDanychToolStripMenuItem";
      resources.ApplyResources(this.uwierzytelnianieBazyDanychToolStripMenuItem,"uwierzytelnianieBazyDanychToolStripMenuItem");
      this.uwierzytelnianieBazyDanychToolStripMenuItem.Click += new System.EventHandler(this.ShowOdbcAuthenticationMenuItem_Click);
      // 
      // toolStripSeparator1
      // 
      this.toolStripSeparator1.Name = "toolStripSeparator1";
      resources.ApplyResources(this.toolStripSeparator1,"toolStripSeparator1");
      // 
      // zamknijToolStripMenuItem
      // 
      this.zamknijToolStripMenuItem.Name = "zamknijToolStripMenuItem";
      resources.ApplyResources(this.zamknijToolStripMenuItem,"zamknijToolStripMenuItem");
      this.zamknijToolStripMenuItem.Click += new System.EventHandler(this.CloseMenuItem_Click);
      // 
      // AdministrationForm
      // 
      resources.ApplyResources(this,"$this");
      this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
      this.BackColor = System.Drawing.SystemColors.ButtonFace;
      this.Controls.Add(this.tabControl1);
      this.Controls.Add(this.menuStrip1);
      this.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
      this.MainMenuStrip = this.menuStrip1;
      this.MaximizeBox = false;
      this.Name = "AdministrationForm";
      this.panel2.ResumeLayout(false);
      this.panel2.PerformLayout();
      this.tabControl1.ResumeLayout(false);
      this.tabPage1.ResumeLayout(false);
      this.tabPage1.PerformLayout();
      this.tabPage2.ResumeLayout(false);
      this.splitContainer1.Panel1.ResumeLayout(false);
      this.splitContainer1.Panel1.PerformLayout();
      this.splitContainer1.Panel2.ResumeLayout(false);
      this.splitContainer1.ResumeLayout(false);
      this.panel4.ResumeLayout(false);
      this.panel4.PerformLayout();
      this.panel3.ResumeLayout(false);
      this.panel3.PerformLayout();
      this.tabPage3.ResumeLayout(false);
      this.tabPage3.PerformLayout();
      this.panel1.ResumeLayout(false);
      this.panel1.PerformLayout();
      this.menuStrip1.ResumeLayout(false);
      this.menuStrip1.PerformLayout();
      this.ResumeLayout(false);
      this.PerformLayout();

    }
    #endregion
    #endregion
  }
  #endregion
}
