/*
 * Base for print-condition screens: four function buttons (preview, print, cancel, close) and the
 * keys F5, F7, F9 and F12 all lead to Func_Click, which calls an overridable hook that derived
 * screens replace. Three parallel arrays with the same index order tie each key to its button and
 * to the visibility flag set through the FuncXxxVisible properties. A derived screen drives the
 * progress group through the three progress methods. Update_ProgressBar pumps window messages so
 * the stop button can set IsCansel, which this class itself never reads.
 */
using System;
using System.Windows.Forms;

namespace CommonForm
{
    /// <summary>
    /// 帳票の印刷条件画面の基本フォームです（プレビュー・印刷・取消・終了）。
    /// </summary>
    public partial class PrintForm : BaseForm
    {
        /// <summary>
        /// InitializeComponent has to run first because it creates the buttons that the array below
        /// holds; built earlier, the array would hold nulls.
        /// </summary>
        public PrintForm() : base()
        {
            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();

            // Index order must match _funcKeys and _funcVisible: 0 preview, 1 print, 2 cancel, 3
            // close.
            _funcButtons = new[] { FuncPreview, FuncPrint, FuncCancel, FuncClose };
            KeyDown += new KeyEventHandler(PrintForm_KeyDown);
        }

        #region プロパティの定義
        //********************************************************
        // プロパティの定義
        //********************************************************

        /// <summary>中止ボタンが押されたか</summary>
        public bool IsCansel { get; set; }

        /// <summary>
        /// The getter reads the stored flag rather than Button.Visible, which WinForms reports as
        /// false while the form is not yet shown; the key handler checks the same flag.
        /// </summary>
        public bool FuncPreviewVisible { get => _funcVisible[0]; set => FuncPreview.Visible = _funcVisible[0] = value; }
        public bool FuncPrintVisible { get => _funcVisible[1]; set => FuncPrint.Visible = _funcVisible[1] = value; }
        public bool FuncCancelVisible { get => _funcVisible[2]; set => FuncCancel.Visible = _funcVisible[2] = value; }
        public bool FuncCloseVisible { get => _funcVisible[3]; set => FuncClose.Visible = _funcVisible[3] = value; }
        public bool FuncPrviewEnabled { get => FuncPreview.Enabled; set => FuncPreview.Enabled = value; }
        public bool FuncPrintEnabled { get => FuncPrint.Enabled; set => FuncPrint.Enabled = value; }
        public bool FuncCancelEnabled { get => FuncCancel.Enabled; set => FuncCancel.Enabled = value; }
        public bool FuncCloseEnabled { get => FuncClose.Enabled; set => FuncClose.Enabled = value; }
        //=========================================================
        #endregion

        #region 仮想メソッドの定義
        //********************************************************
        // 仮想メソッドの定義
        //********************************************************
        protected virtual bool PreviewClick() => true;
        protected virtual bool PrintClick() => true;
        protected virtual bool CancelClick() => true;
        /// <returns>True - 画面を閉じる, False - 閉じない</returns>
        protected virtual bool CloseClick() => true;
        protected virtual bool IsPrintable() => true;
        protected virtual bool ProcessPrint(PrintType printType) => true;
        protected virtual bool ProcessCancel() => true;
        protected virtual bool ProcessClose() => true;
        //=========================================================
        #endregion

        #region 進捗状況の表示
        //********************************************************
        // 進捗状況の表示
        //********************************************************
        protected void Show_ProgressBar(int max, bool showBar)
        {
            ProgressGroup.Show(gbx_PgsBar, prb_PgsBar, lbl_SearchMsg, max, showBar);
        }

        protected void Update_ProgressBar(int step)
        {
            ProgressGroup.Update(prb_PgsBar, lbl_SearchMsg, step);
        }

        protected void Hide_ProgressBar()
        {
            gbx_PgsBar.Visible = false;
        }
        //=========================================================
        #endregion

        #region イベントハンドラの定義
        //********************************************************
        // イベントハンドラの定義
        //********************************************************
        private void Func_Click(object sender, EventArgs e)
        {
            // Only the close hook's result is used: true closes the form, false keeps it open.
            if (sender == FuncPreview) PreviewClick();
            else if (sender == FuncPrint) PrintClick();
            else if (sender == FuncCancel) CancelClick();
            else if (sender == FuncClose && CloseClick()) Close();
        }

        /// <summary>
        /// Nothing in this class sets IsCansel back to false.
        /// </summary>
        private void btn_Cansel_Click(object sender, EventArgs e)
        {
            IsCansel = true;
        }

        /// <summary>
        /// F5:プレビュー F7:印刷 F9:取消 F12:終了（表示中かつ使用可のボタンだけ）
        /// </summary>
        private void PrintForm_KeyDown(object sender, KeyEventArgs e)
        {
            // KeyData includes modifiers, so only the bare keys match: F7 gives index 1, the print
            // button, while Shift+F7 gives -1.
            int i = Array.IndexOf(_funcKeys, e.KeyData);
            if (i < 0 || !_funcVisible[i] || !_funcButtons[i].Enabled)
            {
                return;
            }
            e.Handled = true;
            Func_Click(_funcButtons[i], EventArgs.Empty);
        }
        //=========================================================
        #endregion

        #region フィールドの定義
        private static readonly Keys[] _funcKeys = { Keys.F5, Keys.F7, Keys.F9, Keys.F12 };
        /// <summary>
        /// All flags start false, so no function key works until its FuncXxxVisible setter is
        /// called with true, even if the button itself is shown.
        /// </summary>
        private readonly bool[] _funcVisible = new bool[4];
        private readonly Button[] _funcButtons;
        #endregion
    }
}
