using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace CommonForm
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class SearchForm
    {
        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        // Windows フォーム デザイナーを使用して変更できます。  
        // コード エディターを使って変更しないでください。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            FuncFind = new Button();
            FuncSelect = new Button();
            FuncClose = new Button();
            gbx_PgsBar = new GroupBox();
            lbl_SearchMsg = new Label();
            btn_Cansel = new Button();
            prb_PgsBar = new ProgressBar();
            gbx_PgsBar.SuspendLayout();
            SuspendLayout();
            // 
            // FuncFind
            // 
            FuncFind.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncFind.BackColor = System.Drawing.Color.Transparent;
            FuncFind.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncFind.FlatStyle = FlatStyle.Flat;
            FuncFind.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncFind.Location = new System.Drawing.Point(924, 6);
            FuncFind.Name = "FuncFind";
            FuncFind.Size = new System.Drawing.Size(80, 83);
            FuncFind.TabIndex = 80;
            FuncFind.TabStop = false;
            FuncFind.Text = "検索(F5)";
            FuncFind.UseVisualStyleBackColor = false;
            FuncFind.Click += new System.EventHandler(Func_Click);
            // 
            // FuncSelect
            // 
            FuncSelect.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            FuncSelect.BackColor = System.Drawing.Color.Transparent;
            FuncSelect.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncSelect.FlatStyle = FlatStyle.Flat;
            FuncSelect.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncSelect.Location = new System.Drawing.Point(832, 645);
            FuncSelect.Name = "FuncSelect";
            FuncSelect.Size = new System.Drawing.Size(80, 83);
            FuncSelect.TabIndex = 81;
            FuncSelect.TabStop = false;
            FuncSelect.Text = "選択(F9)";
            FuncSelect.UseVisualStyleBackColor = false;
            FuncSelect.Click += new System.EventHandler(Func_Click);
            // 
            // FuncClose
            // 
            FuncClose.Anchor = AnchorStyles.Bottom | AnchorStyles.Right;
            FuncClose.BackColor = System.Drawing.Color.Transparent;
            FuncClose.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncClose.FlatStyle = FlatStyle.Flat;
            FuncClose.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncClose.Location = new System.Drawing.Point(924, 645);
            FuncClose.Name = "FuncClose";
            FuncClose.Size = new System.Drawing.Size(80, 83);
            FuncClose.TabIndex = 82;
            FuncClose.TabStop = false;
            FuncClose.Text = "終了(F12)";
            FuncClose.UseVisualStyleBackColor = false;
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
            // SearchForm
            // 
            Controls.Add(FuncFind);
            Controls.Add(FuncSelect);
            Controls.Add(FuncClose);
            Controls.Add(gbx_PgsBar);
            Name = "SearchForm";
            gbx_PgsBar.ResumeLayout(false);
            ResumeLayout(false);
        }

        public virtual Button FuncFind
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncFind;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncFind = value;
        }

        [AccessedThroughProperty("FuncFind")]
        private Button _FuncFind;

        public virtual Button FuncSelect
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncSelect;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncSelect = value;
        }

        [AccessedThroughProperty("FuncSelect")]
        private Button _FuncSelect;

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
