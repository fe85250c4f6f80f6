using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace _eClaim.Framework.WinApp.Test
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class Form1 : System.Windows.Forms.Form
	{
		 // Form ถูก Overrides เพื่อล้าง list ของ components
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}
		
		// Required by the Windows Form Designer
		private IContainer components;
		
		// NOTE: The following procedure is required by the Windows Form Designer
		// It can be modified using the Windows Form Designer.  
		// Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			this.dgvMain = new System.Windows.Forms.DataGridView();
			this.bgwProcess = new System.ComponentModel.BackgroundWorker();
			this.Button1 = new System.Windows.Forms.Button();
			((System.ComponentModel.ISupportInitialize)this.dgvMain).BeginInit();
			this.SuspendLayout();
			// 
			// dgvMain
			// 
			this.dgvMain.AllowUserToAddRows = false;
			this.dgvMain.BackgroundColor = System.Drawing.SystemColors.ControlLightLight;
			this.dgvMain.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize;
			this.dgvMain.Dock = System.Windows.Forms.DockStyle.Top;
			this.dgvMain.Location = new System.Drawing.Point(0, 0);
			this.dgvMain.Name = "dgvMain";
			this.dgvMain.Size = new System.Drawing.Size(880, 429);
			this.dgvMain.TabIndex = 0;
			// 
			// Button1
			// 
			this.Button1.Location = new System.Drawing.Point(793, 435);
			this.Button1.Name = "Button1";
			this.Button1.Size = new System.Drawing.Size(75, 23);
			this.Button1.TabIndex = 1;
			this.Button1.Text = "Button1";
			this.Button1.UseVisualStyleBackColor = true;
			// 
			// Form1
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(880, 485);
			this.Controls.Add(this.Button1);
			this.Controls.Add(this.dgvMain);
			this.Name = "Form1";
			this.Text = "Form1";
			((System.ComponentModel.ISupportInitialize)this.dgvMain).EndInit();
			this.ResumeLayout(false);
		}
		
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("dgvMain")]
		private DataGridView _dgvMain;
		internal virtual DataGridView dgvMain
		{
			
			get
			{
				return _dgvMain;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				DataGridViewCellFormattingEventHandler valueDataGridViewCellFormattingEventHandler = new DataGridViewCellFormattingEventHandler(dgvMain_CellFormatting);
				DataGridView currentdgvMain = _dgvMain;
				
				if (currentdgvMain != null)
				{
					currentdgvMain.CellFormatting -= valueDataGridViewCellFormattingEventHandler;
				}
				_dgvMain = value;
				currentdgvMain = _dgvMain;
				if (currentdgvMain != null)
				{
					currentdgvMain.CellFormatting += valueDataGridViewCellFormattingEventHandler;
				}
			}
		}
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("bgwProcess")]
		private BackgroundWorker _bgwProcess;
		internal virtual BackgroundWorker bgwProcess
		{
			
			get
			{
				return _bgwProcess;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				DoWorkEventHandler valueDoWorkEventHandler = new DoWorkEventHandler(bgwProcess_DoWork);
				BackgroundWorker currentbgwProcess = _bgwProcess;
				
				if (currentbgwProcess != null)
				{
					currentbgwProcess.DoWork -= valueDoWorkEventHandler;
				}
				_bgwProcess = value;
				currentbgwProcess = _bgwProcess;
				if (currentbgwProcess != null)
				{
					currentbgwProcess.DoWork += valueDoWorkEventHandler;
				}
			}
		}
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Button1")]
		private Button _Button1;
		internal virtual Button Button1
		{
			
			get
			{
				return _Button1;
			}
			
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler valueEventHandler = new EventHandler(Button1_Click);
				Button currentButton1 = _Button1;
				
				if (currentButton1 != null)
				{
					currentButton1.Click -= valueEventHandler;
				}
				_Button1 = value;
				currentButton1 = _Button1;
				if (currentButton1 != null)
				{
					currentButton1.Click += valueEventHandler;
				}
			}
		}
	}
}
