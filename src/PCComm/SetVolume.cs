/*
 * Small always-on-top window that changes the system audio volume by sending WM_APPCOMMAND
 * messages through its own window handle. The Mute button toggles muting and flips its caption,
 * while the scroll bar sends one volume step up or down per scroll event. The H label shows a hint
 * and the X label hides the window. The control properties attach their event handlers whenever
 * InitializeComponent assigns a control, so the handlers below are wired during construction.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace PCComm
{
	[DesignerGenerated]
	public class SetVolume : Form
	{
		private System.ComponentModel.IContainer components;
		[AccessedThroughProperty("Label2")]
		private Label _Label2;
		[AccessedThroughProperty("Label1")]
		private Label _Label1;
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		[AccessedThroughProperty("HScrollBar3")]
		private HScrollBar _HScrollBar3;
		[AccessedThroughProperty("btn12ToolTip")]
		private ToolTip _btn12ToolTip;
		public const int SWP_NOSIZE = 0x1;
		public const int SWP_NOMOVE = 0x2;
		public const int HWND_TOPMOST = -0x1;
		public const int HWND_NOTOPMOST = -0x2;
		private const int APPCOMMAND_VOLUME_MUTE = 0x80000;
		private const int APPCOMMAND_VOLUME_UP = 0xA0000;
		private const int APPCOMMAND_VOLUME_DOWN = 0x90000;
		private const int WM_APPCOMMAND = 0x319;
		/// <summary>
		/// HScroll3 holds the scroll bar value from the previous event; Count becomes 1 after the
		/// first event, so that event only records a starting value.
		/// </summary>
		private int HScroll3;
		private int Count;

		public SetVolume()
		{
			// Load is wired before InitializeComponent, whose property assignments attach the
			// control handlers.
			Load += this.SetVolume_Load;
			HScroll3 = 0;
			Count = 0;
			InitializeComponent();
		}

		[DllImport("user32.dll", ExactSpelling = true, SetLastError = true, CharSet = CharSet.Ansi)]
		public static extern bool SetWindowPos(System.IntPtr hWnd, System.IntPtr hWndInsertAfter, int X, int Y, int cx, int cy, int uFlags);

		[DllImport("user32.dll", CharSet = CharSet.Unicode)]
		public static extern System.IntPtr SendMessageW(System.IntPtr hWnd, int Msg, System.IntPtr wParam, System.IntPtr lParam);

		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
					components.Dispose();
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			components = new System.ComponentModel.Container();
			System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(SetVolume));
			Label2 = new Label();
			Label1 = new Label();
			Button1 = new Button();
			HScrollBar3 = new HScrollBar();
			btn12ToolTip = new ToolTip(components);
			SuspendLayout();
			this._Label2.AutoSize = true;
			this._Label2.BackColor = Color.Yellow;
			this._Label2.Font = new Font("Microsoft Sans Serif", 8.25f, FontStyle.Bold, GraphicsUnit.Point, ((byte)(0)));
			this._Label2.Location = new Point(257, 19);
			this._Label2.Name = "Label2";
			this._Label2.Size = new Size(15, 13);
			this._Label2.TabIndex = 7;
			this._Label2.Text = "X";
			this._Label1.AutoSize = true;
			this._Label1.BackColor = Color.Yellow;
			this._Label1.Location = new Point(9, 19);
			this._Label1.Name = "Label1";
			this._Label1.Size = new Size(15, 13);
			this._Label1.TabIndex = 6;
			this._Label1.Text = "H";
			this._Button1.Location = new Point(102, 14);
			this._Button1.Name = "Button1";
			this._Button1.Size = new Size(75, 23);
			this._Button1.TabIndex = 5;
			this._Button1.Text = "Mute";
			this._Button1.UseVisualStyleBackColor = true;
			this._HScrollBar3.Location = new Point(6, 56);
			this._HScrollBar3.Name = "HScrollBar3";
			this._HScrollBar3.Size = new Size(266, 17);
			this._HScrollBar3.TabIndex = 4;
			this._btn12ToolTip.AutomaticDelay = 100;
			this._btn12ToolTip.AutoPopDelay = 5000;
			this._btn12ToolTip.InitialDelay = 100;
			this._btn12ToolTip.ReshowDelay = 20;
			this._btn12ToolTip.ShowAlways = true;
			this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			this.AutoScaleMode = AutoScaleMode.Font;
			this.ClientSize = new Size(278, 86);
			this.ControlBox = false;
			this.Controls.Add(this._Label2);
			this.Controls.Add(this._Label1);
			this.Controls.Add(this._Button1);
			this.Controls.Add(this._HScrollBar3);
			this.FormBorderStyle = FormBorderStyle.Fixed3D;
			this.Icon = (Icon)resources.GetObject("$this.Icon");
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "SetVolume";
			this.Text = "Set Audio Volume";
			this.btn12ToolTip.SetToolTip(this, "Set Audio Volume");
			ResumeLayout(false);
			PerformLayout();
		}

		/// <summary>
		/// Each control property detaches its handler from the old control and attaches it to the
		/// new one, so replacing a control never leaves two handlers firing.
		/// </summary>
		internal virtual Label Label2
		{
			[DebuggerNonUserCode()]
			get { return _Label2; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set {
				if (_Label2 != null)
				{
					_Label2.Click -= Label2_Click;
				}
				_Label2 = value;
				if (_Label2 != null)
				{
					_Label2.Click += Label2_Click;
				}
			}
		}

		internal virtual Label Label1
		{
			[DebuggerNonUserCode()]
			get { return _Label1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set {
				if (_Label1 != null)
				{
					_Label1.Click -= Label1_Click;
				}
				_Label1 = value;
				if (_Label1 != null)
				{
					_Label1.Click += Label1_Click;
				}
			}
		}

		internal virtual Button Button1
		{
			[DebuggerNonUserCode()]
			get { return _Button1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set {
				if (_Button1 != null)
				{
					_Button1.Click -= Button1_Click;
				}
				_Button1 = value;
				if (_Button1 != null)
				{
					_Button1.Click += Button1_Click;
				}
			}
		}

		internal virtual HScrollBar HScrollBar3
		{
			[DebuggerNonUserCode()]
			get { return _HScrollBar3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set {
				if (_HScrollBar3 != null)
				{
					_HScrollBar3.Scroll -= HScrollBar3_Scroll;
				}
				_HScrollBar3 = value;
				if (_HScrollBar3 != null)
				{
					_HScrollBar3.Scroll += HScrollBar3_Scroll;
				}
			}
		}

		internal virtual ToolTip btn12ToolTip
		{
			[DebuggerNonUserCode()]
			get { return _btn12ToolTip; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			[DebuggerNonUserCode()]
			set { _btn12ToolTip = value; }
		}

		private void SetVolume_Load(object sender, EventArgs e)
		{
			// Places the window at a fixed offset of 780 by 380 pixels from the main form's stored
			// location.
			this.Location = new Point(Module1.Form1Location.X + 780, Module1.Form1Location.Y + 380);
			// SWP_NOMOVE and SWP_NOSIZE make only the z-order change, so the location set above is
			// kept while the window becomes topmost.
			SetWindowPos(this.Handle, new System.IntPtr(HWND_TOPMOST), 0, 0, 0, 0, SWP_NOMOVE + SWP_NOSIZE);
		}

		private void Button1_Click(object sender, EventArgs e)
		{
		    // The caption alternates between "Mute" and "Volume" on each click without reading the
		    // actual mute state.
		    SendMessageW(this.Handle, WM_APPCOMMAND, this.Handle, new System.IntPtr(APPCOMMAND_VOLUME_MUTE));
			if (Button1.Text == "Mute")
				Button1.Text = "Volume";
			else
				Button1.Text = "Mute";
		}

		private void HScrollBar3_Scroll(object sender, ScrollEventArgs e)
		{
			// Each event sends at most one step, however far the thumb moved: going from 10 to 40
			// or from 10 to 11 both send one volume-up command, and an unchanged value sends
			// nothing.
			if (Count == 1)
			{
				if (HScrollBar3.Value > HScroll3)
				{
					SendMessageW(this.Handle, WM_APPCOMMAND, this.Handle, new System.IntPtr(APPCOMMAND_VOLUME_UP));
				}

				if (HScrollBar3.Value < HScroll3)
				{
					SendMessageW(this.Handle, WM_APPCOMMAND, this.Handle, new System.IntPtr(APPCOMMAND_VOLUME_DOWN));
				}
			}

			HScroll3 = HScrollBar3.Value;
			Count = 1;
		}

		private void Label1_Click(object sender, EventArgs e)
		{
			Interaction.MsgBox("Could be of help when using speakers without volume control.", MsgBoxStyle.OkOnly);
		}

		private void Label2_Click(object sender, EventArgs e)
		{
			// Hides Module1.F8 rather than disposing it, so it can be shown again.
			Module1.F8.Tag = 0;
			Module1.F8.Hide();
		}
	}
}
