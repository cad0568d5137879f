using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace CommonForm
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class MasterForm
    {
        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        // Windows フォーム デザイナーを使用して変更できます。  
        // コード エディターを使って変更しないでください。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            FuncBack = new Button();
            FuncNext = new Button();
            FuncSave = new Button();
            FuncDelete = new Button();
            FuncView = new Button();
            FuncPrint = new Button();
            FuncCancel = new Button();
            FuncClose = new Button();
            ((System.ComponentModel.ISupportInitialize)Panel2).BeginInit();
            Panel2.SuspendLayout();
            SuspendLayout();
            // 
            // FuncBack
            // 
            FuncBack.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncBack.BackColor = System.Drawing.Color.Transparent;
            FuncBack.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncBack.FlatStyle = FlatStyle.Flat;
            FuncBack.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncBack.Location = new System.Drawing.Point(368, 2);
            FuncBack.Name = "FuncBack";
            FuncBack.Size = new System.Drawing.Size(80, 78);
            FuncBack.TabIndex = 10;
            FuncBack.TabStop = false;
            FuncBack.UseVisualStyleBackColor = false;
            FuncBack.Visible = false;
            FuncBack.Click += new System.EventHandler(Func_Click);
            // 
            // FuncNext
            // 
            FuncNext.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncNext.BackColor = System.Drawing.Color.Transparent;
            FuncNext.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncNext.FlatStyle = FlatStyle.Flat;
            FuncNext.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncNext.Location = new System.Drawing.Point(448, 2);
            FuncNext.Name = "FuncNext";
            FuncNext.Size = new System.Drawing.Size(80, 78);
            FuncNext.TabIndex = 11;
            FuncNext.TabStop = false;
            FuncNext.UseVisualStyleBackColor = false;
            FuncNext.Visible = false;
            FuncNext.Click += new System.EventHandler(Func_Click);
            // 
            // FuncSave
            // 
            FuncSave.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncSave.BackColor = System.Drawing.Color.Transparent;
            FuncSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncSave.FlatStyle = FlatStyle.Flat;
            FuncSave.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncSave.Location = new System.Drawing.Point(528, 2);
            FuncSave.Name = "FuncSave";
            FuncSave.Size = new System.Drawing.Size(80, 78);
            FuncSave.TabIndex = 12;
            FuncSave.TabStop = false;
            FuncSave.UseVisualStyleBackColor = false;
            FuncSave.Visible = false;
            FuncSave.Click += new System.EventHandler(Func_Click);
            // 
            // FuncDelete
            // 
            FuncDelete.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncDelete.BackColor = System.Drawing.Color.Transparent;
            FuncDelete.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncDelete.FlatStyle = FlatStyle.Flat;
            FuncDelete.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncDelete.Location = new System.Drawing.Point(608, 2);
            FuncDelete.Name = "FuncDelete";
            FuncDelete.Size = new System.Drawing.Size(80, 78);
            FuncDelete.TabIndex = 13;
            FuncDelete.TabStop = false;
            FuncDelete.UseVisualStyleBackColor = false;
            FuncDelete.Visible = false;
            FuncDelete.Click += new System.EventHandler(Func_Click);
            // 
            // FuncView
            // 
            FuncView.Anchor = AnchorStyles.Top | AnchorStyles.Right;
            FuncView.BackColor = System.Drawing.Color.Transparent;
            FuncView.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(187, 210, 241);
            FuncView.FlatStyle = FlatStyle.Flat;
            FuncView.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            FuncView.Location = new System.Drawing.Point(688, 2);
            FuncView.Name = "FuncView";
            FuncView.Size = new System.Drawing.Size(80, 78);
            FuncView.TabIndex = 14;
            FuncView.TabStop = false;
            FuncView.UseVisualStyleBackColor = false;
            FuncView.Visible = false;
            FuncView.Click += new System.EventHandler(Func_Click);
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
            FuncPrint.TabIndex = 15;
            FuncPrint.TabStop = false;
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
            FuncCancel.TabIndex = 16;
            FuncCancel.TabStop = false;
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
            FuncClose.TabIndex = 17;
            FuncClose.TabStop = false;
            FuncClose.UseVisualStyleBackColor = false;
            FuncClose.Visible = false;
            FuncClose.Click += new System.EventHandler(Func_Click);
            // 
            // Panel2
            // 
            Panel2.Controls.AddRange(new Control[] { FuncBack, FuncNext, FuncSave, FuncDelete, FuncView, FuncPrint, FuncCancel, FuncClose });
            // 
            // MasterForm
            // 
            Name = "MasterForm";
            ((System.ComponentModel.ISupportInitialize)Panel2).EndInit();
            Panel2.ResumeLayout(false);
            Panel2.PerformLayout();
            ResumeLayout(false);
        }

        public virtual Button FuncBack
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncBack;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncBack = value;
        }

        [AccessedThroughProperty("FuncBack")]
        private Button _FuncBack;

        public virtual Button FuncNext
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncNext;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncNext = value;
        }

        [AccessedThroughProperty("FuncNext")]
        private Button _FuncNext;

        public virtual Button FuncSave
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncSave;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncSave = value;
        }

        [AccessedThroughProperty("FuncSave")]
        private Button _FuncSave;

        public virtual Button FuncDelete
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncDelete;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncDelete = value;
        }

        [AccessedThroughProperty("FuncDelete")]
        private Button _FuncDelete;

        public virtual Button FuncView
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _FuncView;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _FuncView = value;
        }

        [AccessedThroughProperty("FuncView")]
        private Button _FuncView;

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
    }
}
