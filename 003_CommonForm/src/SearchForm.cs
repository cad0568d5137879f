/*
 * Base for search screens: the find, select and close buttons and the keys F5, F9 and F12 all lead
 * to Func_Click, which calls an overridable hook. Select and close shut the form when their hook
 * returns true. The selection lists start empty and this class does not fill them. Keys map to
 * buttons through parallel arrays as in the print form, and the progress methods work the same
 * way, with the stop button setting IsCansel while Update_ProgressBar pumps messages.
 */
using System;
using System.Collections;
using System.Windows.Forms;

namespace CommonForm
{
    /// <summary>
    /// 検索画面の基本フォームです。選択結果は SearchValue / SearchValue2 / SearchName で呼び出し元に返します。
    /// </summary>
    public partial class SearchForm : BaseForm
    {
        /// <summary>
        /// InitializeComponent must run before the array below is built because it creates the
        /// three buttons.
        /// </summary>
        public SearchForm() : base()
        {
            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();

            // Order matches _funcKeys and _funcVisible: 0 find, 1 select, 2 close.
            _funcButtons = new[] { FuncFind, FuncSelect, FuncClose };
            KeyDown += new KeyEventHandler(SearchForm_KeyDown);
        }

        #region プロパティの定義
        //********************************************************
        // プロパティの定義
        //********************************************************

        /// <summary>パラメータ（Category, IsMultiple, Condition, FormId, PresetValue）</summary>
        public Hashtable Param { get; set; }

        /// <summary>選択されたか</summary>
        public bool IsSelect { get; set; }

        /// <summary>選択値</summary>
        public ArrayList SearchValue { get; set; } = new ArrayList();

        /// <summary>選択値２</summary>
        public ArrayList SearchValue2 { get; set; } = new ArrayList();

        /// <summary>選択名称</summary>
        public ArrayList SearchName { get; set; } = new ArrayList();

        /// <summary>選択件数</summary>
        public int SelectCount { get; set; }

        /// <summary>中止ボタンが押されたか</summary>
        public bool IsCansel { get; set; }

        /// <summary>取引のデータ区分（0:アソート 1:下げ値札 2:シール値札）</summary>
        public enum DataKbn { Asort = 0, Nesage = 1, SealNesage = 2 }

        /// <summary>
        /// Each setter stores the flag that the key handler reads and also sets the button. Index 1
        /// has no such property, so the select key is gated only by FuncSelect.Enabled.
        /// </summary>
        public bool FuncFindVisible { get => _funcVisible[0]; set => FuncFind.Visible = _funcVisible[0] = value; }
        public bool FuncCloseVisible { get => _funcVisible[2]; set => FuncClose.Visible = _funcVisible[2] = value; }
        public bool FuncFindEnabled { get => FuncFind.Enabled; set => FuncFind.Enabled = value; }
        public bool FuncSelectEnabled { get => FuncSelect.Enabled; set => FuncSelect.Enabled = value; }
        public bool FuncCloseEnabled { get => FuncClose.Enabled; set => FuncClose.Enabled = value; }
        //=========================================================
        #endregion

        #region 仮想メソッドの定義
        //********************************************************
        // 仮想メソッドの定義
        //********************************************************
        /// <returns>True - 画面を閉じる, False - 閉じない</returns>
        protected virtual bool SelectClick() => true;
        /// <summary>
        /// Its result is not used; pressing find never closes the form.
        /// </summary>
        protected virtual bool FindClick() => true;
        /// <returns>True - 画面を閉じる, False - 閉じない</returns>
        protected virtual bool CloseClick() => true;
        protected virtual bool ProcessSelect() => true;
        protected virtual bool ProcessFind() => true;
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
            // Only hides the group; the bar keeps its values until the next Show_ProgressBar
            // resets them.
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
            // Select and close each close the form only when their hook returns true.
            if (sender == FuncFind) FindClick();
            else if (sender == FuncSelect && SelectClick()) Close();
            else if (sender == FuncClose && CloseClick()) Close();
        }

        /// <summary>
        /// IsCansel stays true once set; this class never clears it.
        /// </summary>
        private void btn_Cansel_Click(object sender, EventArgs e)
        {
            IsCansel = true;
        }

        /// <summary>
        /// F5:検索 F9:選択 F12:終了（表示中かつ使用可のボタンだけ）
        /// </summary>
        private void SearchForm_KeyDown(object sender, KeyEventArgs e)
        {
            // Array.IndexOf compares the whole KeyData, modifiers included: F9 gives index 1,
            // FuncSelect, while Ctrl+F9 gives -1 and is left alone.
            int i = Array.IndexOf(_funcKeys, e.KeyData);
            if (i < 0 || !_funcVisible[i] || !_funcButtons[i].Enabled)
            {
                return;
            }
            // Marked as handled so the key goes no further.
            e.Handled = true;
            Func_Click(_funcButtons[i], EventArgs.Empty);
        }
        //=========================================================
        #endregion

        #region フィールドの定義
        private static readonly Keys[] _funcKeys = { Keys.F5, Keys.F9, Keys.F12 };
        /// <summary>
        /// All flags start true, unlike in the print form, so each key works while its button is
        /// enabled unless a visibility setter turns it off.
        /// </summary>
        private readonly bool[] _funcVisible = { true, true, true };
        private readonly Button[] _funcButtons;
        #endregion
    }
}
