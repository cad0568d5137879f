using System;
using System.Windows.Forms;

namespace CommonForm
{
    /// <summary>
    /// 新規・編集ボタンを持つ入力画面の基本フォームです。
    /// </summary>
    public partial class InputForm : MasterForm
    {
        public InputForm() : base()
        {
            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();

            // F4:前頁 F5:次頁 F7:保存 F8:削除 F9:表示 F10:印刷 F11:取消 F12:終了
            AssignFuncKeys(new[] { Keys.F4, Keys.F5, Keys.F7, Keys.F8, Keys.F9, Keys.F10, Keys.F11, Keys.F12 });
        }

        /// <summary>
        /// 削除区分（0：稼働）
        /// </summary>
        public enum DeleteKubun
        {
            Ｋａｄｏ = 0
        }

        /// <summary>
        /// 新規をクリックした時の処理を行います。
        /// </summary>
        protected virtual bool NewClick() => true;

        /// <summary>
        /// 編集をクリックした時の処理を行います。
        /// </summary>
        protected virtual bool EditClick() => true;

        private void btnNew_Click(object sender, EventArgs e) { if (NewClick()) ShowStatus(); }

        private void btnEdit_Click(object sender, EventArgs e) { if (EditClick()) ShowStatus(); }

        // 新規・編集で決まった表示状態に合わせて、キー項目とファンクションキーの使用可否とフォーカスを変える
        private void ShowStatus()
        {
            ChangeKeyControl();
            ChangeFuncKeyEnabled();
            ExcuteFocus();
        }
    }
}
