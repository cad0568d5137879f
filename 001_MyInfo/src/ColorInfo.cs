/*
 * Holds the screen colours a form uses: the label colour, input-field colours for the normal,
 * focused and error states, and five detail-row colours. Each colour is a plain get/set pair over
 * a private field. The class keeps no rules of its own, so callers decide what to store and when
 * to read it.
 */
using System.Drawing;

namespace MyInfo
{
    /// <summary>
    /// 画面色情報
    /// </summary>
    public class ColorInfo
    {
        #region "共有変数"
        //ラベル色　初期値
        private Color _labelDefaultColor;
        //入力欄の色　初期値
        private Color _inputDefaultColor;
        //入力欄の色　フォーカスあたり
        private Color _inputFocusColor;
        //入力欄の色　行き止まり用
        private Color _inputErrorColor;
        //明細行の色　白
        private Color _meisaiColorWhite;
        //明細行の色　黄
        private Color _meisaiColorYellow;
        //明細行の色　青
        private Color _meisaiColorBlue;
        //明細行の色　緑
        private Color _meisaiColorGreen;
        //明細行の色　赤
        private Color _meisaiColorRed;
        #endregion

        ///初期化
        public ColorInfo()
        {
            // Each field starts as the default Color struct, which equals Color.Empty and has
            // alpha, red, green and blue all zero. A property read before any set therefore
            // returns Color.Empty, not a visible colour, and callers can test IsEmpty to spot an
            // unset entry.
            this._labelDefaultColor = new System.Drawing.Color();
            this._inputDefaultColor = new System.Drawing.Color();
            this._inputFocusColor = new System.Drawing.Color();
            this._inputErrorColor = new System.Drawing.Color();
            this._meisaiColorWhite = new System.Drawing.Color();
            this._meisaiColorYellow = new System.Drawing.Color();
            this._meisaiColorBlue = new System.Drawing.Color();
            this._meisaiColorGreen = new System.Drawing.Color();
            this._meisaiColorRed = new System.Drawing.Color();
        }

        #region "プロパティ"
        /// <summary>
        /// ラベル色　初期値
        /// </summary>
        public System.Drawing.Color LabelDefaultColor
        {
            // Color is a struct, so the getter hands back a copy. Changing the returned value does
            // not alter the stored colour; only assigning the property does.
            get { return this._labelDefaultColor; }
            set { this._labelDefaultColor = value; }
        }
        /// <summary>
        /// 入力欄の色　初期値
        /// </summary>
        public System.Drawing.Color InputDefaultColor
        {
            get { return this._inputDefaultColor; }
            set { this._inputDefaultColor = value; }
        }
        /// <summary>
        /// 入力欄の色　フォーカスあたり
        /// </summary>
        public System.Drawing.Color InputFocusColor
        {
            get { return this._inputFocusColor; }
            set { this._inputFocusColor = value; }
        }
        /// <summary>
        /// 入力欄の色　行き止まり用
        /// </summary>
        public System.Drawing.Color InputErrorColor
        {
            // The error colour is stored like the others, and the caller decides when to apply it.
            get { return this._inputErrorColor; }
            set { this._inputErrorColor = value; }
        }
        /// <summary>
        /// 明細行の色　白
        /// </summary>
        public System.Drawing.Color MeisaiColorWhite
        {
            // The five detail-row colours are independent values. Nothing here checks that they
            // differ or that the white entry holds white, so a caller gets back whatever it
            // assigned.
            get { return this._meisaiColorWhite; }
            set { this._meisaiColorWhite = value; }
        }
        /// <summary>
        /// 明細行の色　黄
        /// </summary>
        public System.Drawing.Color MeisaiColorYellow
        {
            get { return this._meisaiColorYellow; }
            set { this._meisaiColorYellow = value; }
        }
        /// <summary>
        /// 明細行の色　青
        /// </summary>
        public System.Drawing.Color MeisaiColorBlue
        {
            get { return this._meisaiColorBlue; }
            set { this._meisaiColorBlue = value; }
        }
        /// <summary>
        /// 明細行の色　緑
        /// </summary>
        public System.Drawing.Color MeisaiColorGreen
        {
            get { return this._meisaiColorGreen; }
            set { this._meisaiColorGreen = value; }
        }
        /// <summary>
        /// 明細行の色　赤
        /// </summary>
        public System.Drawing.Color MeisaiColorRed
        {
            get { return this._meisaiColorRed; }
            set { this._meisaiColorRed = value; }
        }
        #endregion
    }
}
