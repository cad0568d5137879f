using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace CommonForm
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class PrintForm
    {
        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        // Windows フォーム デザイナーを使用して変更できます。  
        // コード エディターを使って変更しないでください。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            FuncPreview = new Button();
            FuncPrint = new Button();
            FuncCancel = new Button();
            FuncClose = new Button();
            gbx_PgsBar = new GroupBox();
            lbl_SearchMsg = new Label();
            btn_Cansel = new Button();
            prb_PgsBar = new ProgressBar();
            ((System.ComponentModel.ISupportInitialize)Panel2).BeginInit();
            Panel2.SuspendLayout();
            gbx_PgsBar.SuspendLayout();
            SuspendLayout();
            // 
            // FuncPreview
            // 
            FuncPreview.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncPreview.BackColor = System.Drawing.Color.Transparent;
            FuncPreview.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncPreview.FlatStyle = FlatStyle.Flat;
            FuncPreview.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncPreview.Location = new System.Drawing.Point(688, 2);
            FuncPreview.Name = "FuncPreview";
            FuncPreview.Size = new System.Drawing.Size(80, 78);
            FuncPreview.TabIndex = 80;
            FuncPreview.TabStop = false;
            FuncPreview.Text = "プレビュー(F5)";
            FuncPreview.UseVisualStyleBackColor = false;
            FuncPreview.Visible = false;
            FuncPreview.Click += new System.EventHandler(Func_Click);
            // 
            // FuncPrint
            // 
            FuncPrint.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncPrint.BackColor = System.Drawing.Color.Transparent;
            FuncPrint.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncPrint.FlatStyle = FlatStyle.Flat;
            FuncPrint.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncPrint.Location = new System.Drawing.Point(768, 2);
            FuncPrint.Name = "FuncPrint";
            FuncPrint.Size = new System.Drawing.Size(80, 78);
            FuncPrint.TabIndex = 81;
            FuncPrint.TabStop = false;
            FuncPrint.Text = "印刷(F7)";
            FuncPrint.UseVisualStyleBackColor = false;
            FuncPrint.Visible = false;
            FuncPrint.Click += new System.EventHandler(Func_Click);
            // 
            // FuncCancel
            // 
            FuncCancel.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncCancel.BackColor = System.Drawing.Color.Transparent;
            FuncCancel.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncCancel.FlatStyle = FlatStyle.Flat;
            FuncCancel.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncCancel.Location = new System.Drawing.Point(848, 2);
            FuncCancel.Name = "FuncCancel";
            FuncCancel.Size = new System.Drawing.Size(80, 78);
            FuncCancel.TabIndex = 82;
            FuncCancel.TabStop = false;
            FuncCancel.Text = "取消(F9)";
            FuncCancel.UseVisualStyleBackColor = false;
            FuncCancel.Visible = false;
            FuncCancel.Click += new System.EventHandler(Func_Click);
            // 
            // FuncClose
            // 
            FuncClose.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncClose.BackColor = System.Drawing.Color.Transparent;
            FuncClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncClose.FlatStyle = FlatStyle.Flat;
            FuncClose.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncClose.Location = new System.Drawing.Point(928, 2);
            FuncClose.Name = "FuncClose";
            FuncClose.Size = new System.Drawing.Size(80, 78);
            FuncClose.TabIndex = 83;
            FuncClose.TabStop = false;
            FuncClose.Text = "終了(F12)";
            FuncClose.UseVisualStyleBackColor = false;
            FuncClose.Visible = false;
            FuncClose.Click += new System.EventHandler(Func_Click);
            // 
            // gbx_PgsBar
            // 
            gbx_PgsBar.Anchor = AnchorStyles.Bottom | AnchorStyles.Left;
            gbx_PgsBar.Controls.Add(lbl_SearchMsg);
            gbx_PgsBar.Controls.Add(btn_Cansel);
            gbx_PgsBar.Controls.Add(prb_PgsBar);
            gbx_PgsBar.Location = new System.Drawing.Point(12, 645);
            gbx_PgsBar.Name = "gbx_PgsBar";
            gbx_PgsBar.Size = new System.Drawing.Size(400, 76);
            gbx_PgsBar.TabIndex = 90;
            gbx_PgsBar.TabStop = false;
            gbx_PgsBar.Text = "進捗状況";
            gbx_PgsBar.Visible = false;
            // 
            // lbl_SearchMsg
            // 
            lbl_SearchMsg.Location = new System.Drawing.Point(14, 15);
            lbl_SearchMsg.Name = "lbl_SearchMsg";
            lbl_SearchMsg.Size = new System.Drawing.Size(248, 23);
            lbl_SearchMsg.TextAlign = System.Drawing.ContentAlignment.MiddleLeft;
            // 
            // btn_Cansel
            // 
            btn_Cansel.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            btn_Cansel.Location = new System.Drawing.Point(328, 15);
            btn_Cansel.Name = "btn_Cansel";
            btn_Cansel.Size = new System.Drawing.Size(58, 25);
            btn_Cansel.TabIndex = 0;
            btn_Cansel.Text = "中止";
            btn_Cansel.Click += new System.EventHandler(btn_Cansel_Click);
            // 
            // prb_PgsBar
            // 
            prb_PgsBar.Location = new System.Drawing.Point(14, 44);
            prb_PgsBar.Name = "prb_PgsBar";
            prb_PgsBar.Size = new System.Drawing.Size(372, 23);
            // 
            // Panel2
            // 
            Panel2.Controls.AddRange(new Control[] { FuncPreview, FuncPrint, FuncCancel, FuncClose });
            // 
            // PrintForm
            // 
            Controls.Add(gbx_PgsBar);
            Name = "PrintForm";
            ((System.ComponentModel.ISupportInitialize)Panel2).EndInit();
            Panel2.ResumeLayout(false);
            Panel2.PerformLayout();
            gbx_PgsBar.ResumeLayout(false);
            ResumeLayout(false);
        }

        public virtual Button FuncPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncPreview;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncPreview = value;
        }

        [AccessedThroughProperty("FuncPreview")]
        private Button _FuncPreview;

        public virtual Button FuncPrint
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncPrint;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncPrint = value;
        }

        [AccessedThroughProperty("FuncPrint")]
        private Button _FuncPrint;

        public virtual Button FuncCancel
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncCancel;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncCancel = value;
        }

        [AccessedThroughProperty("FuncCancel")]
        private Button _FuncCancel;

        public virtual Button FuncClose
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncClose;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncClose = value;
        }

        [AccessedThroughProperty("FuncClose")]
        private Button _FuncClose;

        public virtual GroupBox gbx_PgsBar
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _gbx_PgsBar;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _gbx_PgsBar = value;
        }

        [AccessedThroughProperty("gbx_PgsBar")]
        private GroupBox _gbx_PgsBar;

        public virtual Label lbl_SearchMsg
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _lbl_SearchMsg;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _lbl_SearchMsg = value;
        }

        [AccessedThroughProperty("lbl_SearchMsg")]
        private Label _lbl_SearchMsg;

        public virtual Button btn_Cansel
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _btn_Cansel;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _btn_Cansel = value;
        }

        [AccessedThroughProperty("btn_Cansel")]
        private Button _btn_Cansel;

        public virtual ProgressBar prb_PgsBar
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _prb_PgsBar;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _prb_PgsBar = value;
        }

        [AccessedThroughProperty("prb_PgsBar")]
        private ProgressBar _prb_PgsBar;
    }
}
