using System.Diagnostics;
using CommonForm;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using CommonControl;
using Microsoft.VisualBasic.CompilerServices;

namespace CommonForm
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class BaseForm
    {

        // Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components is not null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // Windows フォーム デザイナーで必要です。
        private System.ComponentModel.IContainer components;

        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        // Windows フォーム デザイナーを使用して変更できます。  
        // コード エディターを使って変更しないでください。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Panel2 = new PictureBox();
            lblMenuBarTitle2 = new Label();
            lblMenuBarTitle1 = new Label();
            ((System.ComponentModel.ISupportInitialize)Panel2).BeginInit();
            Panel2.SuspendLayout();
            SuspendLayout();
            // 
            // Panel2
            // 
            Panel2.BackColor = System.Drawing.SystemColors.ActiveCaption;
            Panel2.Controls.Add(lblMenuBarTitle2);
            Panel2.Controls.Add(lblMenuBarTitle1);
            Panel2.Dock = DockStyle.Top;
            Panel2.Location = new System.Drawing.Point(0, 0);
            Panel2.Name = "Panel2";
            Panel2.Size = new System.Drawing.Size(1016, 82);
            Panel2.TabIndex = 1;
            Panel2.TabStop = false;
            // 
            // lblMenuBarTitle2
            // 
            lblMenuBarTitle2.AutoSize = true;
            lblMenuBarTitle2.BackColor = System.Drawing.Color.Transparent;
            lblMenuBarTitle2.Font = new System.Drawing.Font("MS UI Gothic", 21.75f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)128));
            lblMenuBarTitle2.ForeColor = System.Drawing.Color.Black;
            lblMenuBarTitle2.Location = new System.Drawing.Point(26, 39);
            lblMenuBarTitle2.Name = "lblMenuBarTitle2";
            lblMenuBarTitle2.Size = new System.Drawing.Size(119, 29);
            lblMenuBarTitle2.TabIndex = 1;
            lblMenuBarTitle2.Text = "タイトル２";
            lblMenuBarTitle2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // lblMenuBarTitle1
            // 
            lblMenuBarTitle1.AutoSize = true;
            lblMenuBarTitle1.BackColor = System.Drawing.Color.Transparent;
            lblMenuBarTitle1.Font = new System.Drawing.Font("MS UI Gothic", 21.75f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)128));
            lblMenuBarTitle1.ForeColor = System.Drawing.Color.Black;
            lblMenuBarTitle1.Location = new System.Drawing.Point(26, 6);
            lblMenuBarTitle1.Name = "lblMenuBarTitle1";
            lblMenuBarTitle1.Size = new System.Drawing.Size(119, 29);
            lblMenuBarTitle1.TabIndex = 0;
            lblMenuBarTitle1.Text = "タイトル１";
            lblMenuBarTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // BaseForm
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(1016, 734);
            Controls.Add(Panel2);
            KeyPreview = true;
            Name = "BaseForm";
            ((System.ComponentModel.ISupportInitialize)Panel2).EndInit();
            Panel2.ResumeLayout(false);
            Panel2.PerformLayout();
            ResumeLayout(false);
        }
        public virtual PictureBox Panel2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Panel2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        [AccessedThroughProperty("Panel2")]
        private PictureBox _Panel2;
        public virtual Label lblMenuBarTitle1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblMenuBarTitle1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblMenuBarTitle1 = value;
            }
        }

        [AccessedThroughProperty("lblMenuBarTitle1")]
        private Label _lblMenuBarTitle1;
        public virtual Label lblMenuBarTitle2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblMenuBarTitle2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblMenuBarTitle2 = value;
            }
        }

        [AccessedThroughProperty("lblMenuBarTitle2")]
        private Label _lblMenuBarTitle2;
    }
}
