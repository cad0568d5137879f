using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace CommonForm
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class InputForm
    {
        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        // Windows フォーム デザイナーを使用して変更できます。  
        // コード エディターを使って変更しないでください。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            btnNew = new Button();
            btnEdit = new Button();
            SuspendLayout();
            // 
            // btnNew
            // 
            btnNew.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            btnNew.Location = new System.Drawing.Point(19, 91);
            btnNew.Name = "btnNew";
            btnNew.Size = new System.Drawing.Size(104, 30);
            btnNew.TabIndex = 1;
            btnNew.Text = "新規";
            btnNew.Click += new System.EventHandler(btnNew_Click);
            // 
            // btnEdit
            // 
            btnEdit.Font = new System.Drawing.Font("MS UI Gothic", 9.75f, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)128));
            btnEdit.Location = new System.Drawing.Point(136, 91);
            btnEdit.Name = "btnEdit";
            btnEdit.Size = new System.Drawing.Size(104, 30);
            btnEdit.TabIndex = 2;
            btnEdit.Text = "編集";
            btnEdit.Click += new System.EventHandler(btnEdit_Click);
            // 
            // InputForm
            // 
            Controls.Add(btnNew);
            Controls.Add(btnEdit);
            Name = "InputForm";
            ResumeLayout(false);
        }

        public virtual Button btnNew
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _btnNew;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _btnNew = value;
        }

        [AccessedThroughProperty("btnNew")]
        private Button _btnNew;

        public virtual Button btnEdit
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get => _btnEdit;
            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _btnEdit = value;
        }

        [AccessedThroughProperty("btnEdit")]
        private Button _btnEdit;
    }
}
