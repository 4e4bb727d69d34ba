/*
 * Builds a fixed-size, centered modal box with one block of text and two buttons, and reports
 * which button closed it.
 */
using System.Drawing;
using System.Windows.Forms;

namespace InstallScript
{
    /// <summary>
    /// The setup's question box: the text and two buttons captioned yes and no. ShowDialog answers
    /// DialogResult.Yes or DialogResult.No.
    /// </summary>
    public class SetupBox : Form
    {
        public SetupBox(string title, string text, string yes, string no)
        {
            Text = title;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            StartPosition = FormStartPosition.CenterScreen;
            MaximizeBox = false;
            MinimizeBox = false;
            ClientSize = new Size(360, 110);

            Label lblText = new Label();
            lblText.Text = text;
            lblText.SetBounds(12, 12, 336, 50);

            Button btnYes = new Button();
            btnYes.Text = yes;
            // Setting DialogResult on the button makes a click close the dialog with that result,
            // so no click handler is needed.
            btnYes.DialogResult = DialogResult.Yes;
            btnYes.SetBounds(180, 72, 80, 26);

            Button btnNo = new Button();
            btnNo.Text = no;
            btnNo.DialogResult = DialogResult.No;
            btnNo.SetBounds(268, 72, 80, 26);

            // Controls are added in the order label, yes, no, and the tests read their texts in
            // that order as title|text|yes|no.
            Controls.AddRange(new Control[] { lblText, btnYes, btnNo });
            // Enter presses yes and Esc presses no.
            AcceptButton = btnYes;
            CancelButton = btnNo;
        }
    }
}
