/*
 * Provides the base for master screens with eight function buttons, each of which can also be
 * reached by an assignable function key. The constructor builds one ordered button array. The
 * captions, the key array and the visibility flags all index that array by the same position, so
 * position 2 is always save. A click or a matching key press goes through Func_Click, which calls
 * the overridable hook for that button. Depending on the hook's result and on whether key fields
 * exist, Func_Click then moves the form between displayed and not displayed through
 * ChangeDisplayStatus.
 */
using System;
using System.Data;
using System.Windows.Forms;
using CommonControl;

namespace CommonForm
{
    /// <summary>
    /// ファンクションキー（前頁・次頁・保存・削除・表示・印刷・取消・終了）を持つマスタ画面の基本フォームです。
    /// </summary>
    public partial class MasterForm : BaseForm
    {
        /// <summary>
        /// Derived forms such as InputForm run this constructor first and can then call
        /// AssignFuncKeys again to replace the default keys.
        /// </summary>
        public MasterForm() : base()
        {
            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();

            // This runs after InitializeComponent, because the buttons are null before it. The
            // order here must match _funcCaptions, the key array and the property indexes 0 to 7.
            _funcButtons = new[] { FuncBack, FuncNext, FuncSave, FuncDelete, FuncView, FuncPrint, FuncCancel, FuncClose };
            // Every flag starts false, which matches the hidden buttons set up in the designer.
            _funcVisible = new bool[_funcButtons.Length];
            // F1:前頁 F2:次頁 F3:保存 F4:削除 F5:表示 F7:印刷 F9:取消 F12:終了
            AssignFuncKeys(new[] { Keys.F1, Keys.F2, Keys.F3, Keys.F4, Keys.F5, Keys.F7, Keys.F9, Keys.F12 });
            KeyDown += new KeyEventHandler(MasterForm_KeyDown);
        }

        #region プロパティの定義
        //********************************************************
        // プロパティの定義（ファンクションキーの表示・使用可否）
        //********************************************************
        public bool FuncBackVisible { get => _funcVisible[0]; set => SetFuncVisible(0, value); }
        /// <summary>
        /// Each index is the button's position in _funcButtons, so index 1 is next page and index 7
        /// is close.
        /// </summary>
        public bool FuncNextVisible { get => _funcVisible[1]; set => SetFuncVisible(1, value); }
        public bool FuncSaveVisible { get => _funcVisible[2]; set => SetFuncVisible(2, value); }
        public bool FuncDeleteVisible { get => _funcVisible[3]; set => SetFuncVisible(3, value); }
        public bool FuncViewVisible { get => _funcVisible[4]; set => SetFuncVisible(4, value); }
        public bool FuncPrintVisible { get => _funcVisible[5]; set => SetFuncVisible(5, value); }
        public bool FuncCancelVisible { get => _funcVisible[6]; set => SetFuncVisible(6, value); }
        public bool FuncCloseVisible { get => _funcVisible[7]; set => SetFuncVisible(7, value); }

        /// <summary>
        /// The enabled state is stored on the button itself. MasterForm_KeyDown also checks it, so
        /// disabling a button blocks its function key as well.
        /// </summary>
        public bool FuncBackEnabled { get => FuncBack.Enabled; set => FuncBack.Enabled = value; }
        public bool FuncNextEnabled { get => FuncNext.Enabled; set => FuncNext.Enabled = value; }
        public bool FuncSaveEnabled { get => FuncSave.Enabled; set => FuncSave.Enabled = value; }
        public bool FuncDeleteEnabled { get => FuncDelete.Enabled; set => FuncDelete.Enabled = value; }
        public bool FuncViewEnabled { get => FuncView.Enabled; set => FuncView.Enabled = value; }
        public bool FuncPrintEnabled { get => FuncPrint.Enabled; set => FuncPrint.Enabled = value; }
        public bool FuncCancelEnabled { get => FuncCancel.Enabled; set => FuncCancel.Enabled = value; }
        public bool FuncCloseEnabled { get => FuncClose.Enabled; set => FuncClose.Enabled = value; }
        //=========================================================
        #endregion

        #region 仮想メソッドの定義
        //********************************************************
        // 仮想メソッドの定義（ファンクションキーから呼ばれる処理）
        //********************************************************
        protected virtual bool BackPageClick() => true;
        protected virtual bool NextPageClick() => true;
        protected virtual bool SaveClick() => true;
        protected virtual bool DeleteClick() => true;
        protected virtual bool ViewClick() => true;
        protected virtual bool PrintClick() => true;
        protected virtual bool CancelClick() => true;
        /// <returns>True - 画面を閉じる, False - 閉じない</returns>
        protected virtual bool CloseClick() => true;

        protected virtual bool Display() => true;
        protected virtual bool IsDisplay() => true;
        protected virtual bool IsSavable() => true;
        protected virtual bool IsDeletable() => true;
        protected virtual bool IsPrintable() => true;
        protected virtual bool ProcessDisplay() => true;
        protected virtual bool ProcessMovePage(PageMoveType move) => true;
        protected virtual bool ProcessSave() => true;
        protected virtual bool ProcessDelete() => true;
        protected virtual bool ProcessView() => true;
        protected virtual bool ProcessPrint() => true;
        /// <summary>
        /// Func_Click also calls this on delete for screens that have key fields, and only a true
        /// result lets the delete switch the status to NotDisplay.
        /// </summary>
        protected virtual bool ProcessCancel() => true;
        protected virtual bool ProcessClose() => true;
        //=========================================================
        #endregion

        #region メソッドの定義
        //********************************************************
        // メソッドの定義
        //********************************************************

        /// <summary>
        /// 画面の表示を行い、表示状態・キー項目・ファンクションキーを切り替えます。
        /// </summary>
        /// <returns>Display の結果</returns>
        protected bool CallDisplay()
        {
            bool result = Display();
            // A false result from Display still switches the status, to NotDisplay, so the
            // key-field, function-key and focus updates run in both cases.
            ChangeDisplayStatus(result ? DisplayStatus.Display : DisplayStatus.NotDisplay);
            return result;
        }

        private void ChangeDisplayStatus(DisplayStatus status)
        {
            // The status is stored before the three calls, so any of them that reads
            // FormDisplayStatus sees the new value.
            FormDisplayStatus = status;
            ChangeKeyControl();
            ChangeFuncKeyEnabled();
            ExcuteFocus();
        }

        /// <summary>
        /// Searches depth first through every nested control collection and stops at the first
        /// IExControl whose IsKey is true. An empty collection returns false.
        /// </summary>
        private static bool HasKeyControl(Control.ControlCollection controls)
        {
            foreach (Control control in controls)
            {
                if ((control is IExControl ex && ex.IsKey) || HasKeyControl(control.Controls)) return true;
            }
            return false;
        }

        /// <summary>
        /// 表示時のデータと現在のデータを比べ、他で更新されたか判断します。
        /// </summary>
        /// <returns>True - 変更あり, False - 変更なし</returns>
        protected bool IsModifiedData(DataTable before, DataTable after)
        {
            // When both tables are null the data counts as unchanged, and when only one is null it
            // counts as changed.
            if (before is null || after is null)
            {
                return !ReferenceEquals(before, after);
            }
            // A difference in row or column count counts as a change without comparing any cells.
            if (before.Rows.Count != after.Rows.Count || before.Columns.Count != after.Columns.Count)
            {
                return true;
            }
            for (int r = 0; r < before.Rows.Count; r++)
            {
                for (int c = 0; c < before.Columns.Count; c++)
                {
                    // object.Equals compares boxed values by value, so 5 matches 5 and
                    // DBNull.Value matches DBNull.Value, but an int 5 does not match a long 5.
                    // Cells are matched by position, and column names are not compared.
                    if (!Equals(before.Rows[r][c], after.Rows[r][c]))
                    {
                        return true;
                    }
                }
            }
            return false;
        }

        /// <summary>
        /// ファンクションキーの割り当てとボタンの表示文字を設定します。
        /// </summary>
        private protected void AssignFuncKeys(Keys[] keys)
        {
            // MasterForm_KeyDown looks up pressed keys in this array by position.
            _funcKeys = keys;
            for (int i = 0; i < _funcButtons.Length; i++)
            {
                // keys must hold at least eight entries. With the defaults, position 3 reads
                // 削除(F4), and InputForm's key list changes it to 削除(F8).
                _funcButtons[i].Text = _funcCaptions[i] + "(" + keys[i] + ")";
            }
        }

        private void SetFuncVisible(int index, bool value)
        {
            // The flag keeps the requested state, because Button.Visible reads false while the
            // form itself is not shown.
            _funcVisible[index] = value;
            _funcButtons[index].Visible = value;
        }
        //=========================================================
        #endregion

        #region イベントハンドラの定義
        //********************************************************
        // イベントハンドラの定義
        //********************************************************

        /// <summary>
        /// ファンクションボタンのクリックイベント
        /// </summary>
        private void Func_Click(object sender, EventArgs e)
        {
            // A page move shows the record it reached. A cancel or a delete of a keyed record goes
            // back to key entry (a delete clears the screen first, as a cancel does), and so does a
            // save that sends the focus back to a key field; screens without key fields redisplay
            // themselves.
            if (sender == FuncBack) { if (BackPageClick()) ChangeDisplayStatus(DisplayStatus.Display); }
            else if (sender == FuncNext) { if (NextPageClick()) ChangeDisplayStatus(DisplayStatus.Display); }
            else if (sender == FuncSave) { if (SaveClick() && _focusControl is IExControl key && key.IsKey) ChangeDisplayStatus(DisplayStatus.NotDisplay); }
            else if (sender == FuncDelete) { if (DeleteClick() && HasKeyControl(Controls) && ProcessCancel()) ChangeDisplayStatus(DisplayStatus.NotDisplay); }
            else if (sender == FuncView) ViewClick();
            else if (sender == FuncPrint) PrintClick();
            else if (sender == FuncCancel) { if (CancelClick() && HasKeyControl(Controls)) ChangeDisplayStatus(DisplayStatus.NotDisplay); }
            else if (sender == FuncClose && CloseClick()) Close();
        }

        /// <summary>
        /// ファンクションキーのKeyDownイベント（表示中かつ使用可のボタンだけ）
        /// </summary>
        private void MasterForm_KeyDown(object sender, KeyEventArgs e)
        {
            // KeyData includes modifiers, so Shift+F3 does not match F3 and is ignored.
            int i = Array.IndexOf(_funcKeys, e.KeyData);
            // The key of a hidden or disabled button does nothing, and the key is left unhandled.
            if (i < 0 || !_funcVisible[i] || !_funcButtons[i].Enabled)
            {
                return;
            }
            // Marking the key handled keeps the focused control from processing it as well.
            e.Handled = true;
            // A key press takes the same path as a click on the button, with the button passed as
            // sender.
            Func_Click(_funcButtons[i], EventArgs.Empty);
        }
        //=========================================================
        #endregion

        #region フィールドの定義
        private static readonly string[] _funcCaptions = { "前頁", "次頁", "保存", "削除", "表示", "印刷", "取消", "終了" };
        private readonly Button[] _funcButtons;
        private readonly bool[] _funcVisible;
        /// <summary>
        /// Each AssignFuncKeys call replaces this array as a whole.
        /// </summary>
        private Keys[] _funcKeys;
        #endregion
    }
}
