/*
 * Builds the main window: the constructor hooks load and close handlers, sets starting field
 * values and buffers, then creates the controls, and Dispose frees the component container before
 * the base form.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace PCComm
{
	public partial class Form1 : Form
	{
		public Form1()
		{
			// Both Load handlers run in subscription order, so Form1_Load runs before
			// frmMain_Load.
			base.Load += new EventHandler(Form1_Load);
			base.Load += new EventHandler(frmMain_Load);
			base.FormClosed += new FormClosedEventHandler(Form1_FormClosed);
			this.passwordok = false;
			this.comm = new CommManager();
			this.RepeatError = false;
			this.transType = string.Empty;
			this.shex5 = new string[5];
			this.H2N = new string[5];
			this.fielddivisor = "";
			this.byposfields = new TextBox[9];
			this.byDelimiter = new TextBox[9];
			this.yourrecfields = new TextBox[9];
			this.localrecfields = new TextBox[9];
			this.HScroll4 = 0;
			this.Count = 0;
			this.locatexy = default(Point);
			this.form1sizexy = default(Point);
			this.form1lastxy = default(Point);
			this.strMessage = "";
			this.bteSend = new byte[65537];
			this.strIPAddress = "";
			this.strHostName = "";
			this.so2 = new Form1.StateObject();
			this.byteread = 0;
			// Controls are created last, after every field has its starting value.
			this.InitializeComponent();
		}

		
		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && this.components != null)
				{
					this.components.Dispose();
				}
			}
			finally
			{
				// Runs in finally, so the base form is disposed even if disposing the components
				// throws.
				base.Dispose(disposing);
			}
		}
	}
}
