/*
 * Shows two multiline text boxes with vertical scroll bars, a commands box above a values box. The
 * boxes are public so the code that opens the form fills them. The form has no logic of its own:
 * its Load handler is empty, and Dispose only releases the designer's component container.
 */
using System;
using System.Drawing;
using System.Windows.Forms;

namespace DBE
{
	/// <summary>
	/// Summary for frmSaveError
	/// </summary>
	public class frmSaveError : System.Windows.Forms.Form
	{
		/// <summary>
		/// Public so the caller can set the text of each box before showing the form.
		/// </summary>
		public System.Windows.Forms.TextBox txtCommands;
		public System.Windows.Forms.TextBox txtValues;

		#region User declarations
		
		//------------ CONSTRUCTOR ---------------------------------
		public frmSaveError()
		{
			InitializeComponent();			
		}
		#endregion
		#region Windows Form Designer generated code		
		/// <summary>
		/// Clean up any resources being used.
		/// </summary>		
		protected override void Dispose( bool disposing )
		{
			if( disposing )
			{
				if(components != null)
				{
					components.Dispose();
				}
			}
			base.Dispose( disposing );
		}
		//------------
		private System.ComponentModel.Container components;
		
		//------------
		private void InitializeComponent()
		{
			this.txtCommands = new System.Windows.Forms.TextBox();
			this.txtValues = new System.Windows.Forms.TextBox();
			this.SuspendLayout();
			// 
			// txtCommands
			// 
			this.txtCommands.Location = new System.Drawing.Point(8, 8);
			this.txtCommands.Multiline = true;
			this.txtCommands.Name = "txtCommands";
			this.txtCommands.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.txtCommands.Size = new System.Drawing.Size(496, 104);
			this.txtCommands.TabIndex = 0;
			this.txtCommands.Text = "";
			// 
			// txtValues
			// 
			this.txtValues.Location = new System.Drawing.Point(8, 120);
			this.txtValues.Multiline = true;
			this.txtValues.Name = "txtValues";
			this.txtValues.ScrollBars = System.Windows.Forms.ScrollBars.Vertical;
			this.txtValues.Size = new System.Drawing.Size(496, 128);
			this.txtValues.TabIndex = 1;
			this.txtValues.Text = "";
			// 
			// frmSaveError
			// 
			this.AutoScaleBaseSize = new System.Drawing.Size(5, 13);
			this.ClientSize = new System.Drawing.Size(512, 253);
			this.Controls.AddRange(new System.Windows.Forms.Control[] {
																		  this.txtValues,
																		  this.txtCommands});
			this.Name = "frmSaveError";
			this.Text = "frmSaveError";
			this.Load += new System.EventHandler(this.frmSaveError_Load);
			this.ResumeLayout(false);

		}
		#endregion
		//-----------------------------------------------------------------
		#region Event
		//-----------------------------------------------------------------
		
		//--------------
		private void frmSaveError_Load(object sender, System.EventArgs e)
		{
		
		}		
		#endregion
	}
}
