/*
 * BaseForm is a shared base window for the program's screens. The constructor sets default state
 * and the designer builds a docked title band. On Load it creates a splash form, shows it if
 * ShowSplash is on, and centers the window on the primary screen; on Shown it paints a gradient
 * into the band. Derived forms call InitializeForm after Load has run: it runs the InitOther hook,
 * applies ColorInfo colors, enables or disables key controls from FormDisplayStatus, closes the
 * splash and moves focus to the control recorded by SetFocus. The colors, display status and focus
 * target are fields that these steps share.
 */
using System;
using System.Windows.Forms;
using CommonControl;
using MyInfo;

namespace CommonForm
{
    public partial class BaseForm : Form
    {
        // Form のインスタンスを生成する場合は、必ずこちらをご利用ください。

        public BaseForm() : base()
        {
            // Handlers are attached before InitializeComponent, so Load and Shown always reach
            // BaseForm_Load and BaseForm_Shown, even for derived forms that add their own
            // handlers.
            Load += new System.EventHandler(BaseForm_Load);
            Shown += new System.EventHandler(BaseForm_Shown);

            lblMenuBarTitle1 = new System.Windows.Forms.Label();
            // Defaults are splash shown and the NotDisplay status, so the first ChangeKeyControl
            // enables key fields and disables the rest until a derived form switches to Display.
            _showSplash = true;
            _displayStatus = DisplayStatus.NotDisplay;
            _editMode = EditModeType.Unselected;
            _fixedStatus = FixedType.UnFixed;

            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();

            // InitializeComponent() 呼び出しの後に初期設定を追加します

            // フォーカスコントロールの初期化
            _focusControl = null;
            _errorControl = null;

        }
        /// <summary>
        /// The property belongs to the instance, but the value it returns is static and shared by
        /// every form. A new plain BaseForm is created only when none exists yet or the previous
        /// one was disposed; otherwise the same object is returned on each call.
        /// </summary>
        public BaseForm Instance
        {
            get
            {
                if (m_instance is null || m_instance.IsDisposed)
                {
                    m_instance = new BaseForm();
                }
                return m_instance;
            }
        }


        #region Enumの宣言
        /// <summary>
        /// 画面表示状態を管理するEnumです。
        /// </summary>
        /// <remarks>
        /// Display       ：表示
        /// NotDisplay    ：非表示
        /// </remarks>
        protected enum DisplayStatus
        {
            /// <summary>
            /// SetKeyControlEnable reads this value to decide which IExControl controls are
            /// enabled; changing it has no effect until ChangeKeyControl runs again.
            /// </summary>
            Display = 0,
            NotDisplay = 1
        }

        /// <summary>
        /// 入力モードを管理するEnumです。
        /// </summary>
        /// <remarks>
        /// NewDataAppend ：新規明細
        /// DataEdit      ：明細編集
        /// Unselected    ：未指定
        /// </remarks>
        protected enum EditModeType
        {
            /// <summary>
            /// Starts as Unselected from the constructor until a derived form sets EditMode.
            /// </summary>
            NewDataAppend = 0,
            DataEdit = 1,
            Unselected = 2
        }

        /// <summary>
        /// 固定表示を管理するEnumです。
        /// </summary>
        /// <remarks>
        /// Fixed         ：固定表示
        /// UnFixed       ：通常画面
        /// </remarks>
        public enum FixedType
        {
            /// <summary>
            /// Starts as UnFixed from the constructor.
            /// </summary>
            Fixed = 0,
            UnFixed = 1
        }

        /// <summary>
        /// 印刷・プレビューを管理するEnumです。
        /// </summary>
        /// <remarks>
        /// Print         ：印刷
        /// Preview       ：プレビュー
        /// </remarks>
        public enum PrintType
        {
            Print = 0,
            Preview = 1
        }

        /// <summary>
        /// 前頁・次ページを管理するEnumです。
        /// </summary>
        /// <remarks>
        /// NextPage      ：次ページ
        /// BackPage      ：前ページ
        /// </remarks>
        public enum PageMoveType
        {
            NextPage = 0,
            BackPage = 1
        }
        //=========================================================
        #endregion

        #region プロパティの定義
        //********************************************************
        // プロパティの定義
        //********************************************************

        /// <summary>
        /// スプラッシュ表示を管理するプロパティです。
        /// </summary>
        /// <value>スプラッシュフォームの表示:False</value>
        /// <returns>スプラッシュ表示状態</returns>
        [System.ComponentModel.Description("スプラッシュフォームの表示有無"),
         System.ComponentModel.Category("拡張")]
        public bool ShowSplash
        {
            // The flag is read only in BaseForm_Load, so it must be set before the form loads;
            // setting it later does not show or hide the splash.
            get => _showSplash;
            set => _showSplash = value;
        }

        /// <summary>
        /// 画面表示の状態を管理するプロパティです。
        /// </summary>
        /// <value>画面表示状態</value>
        /// <returns>画面表示状態</returns>
        [System.ComponentModel.Browsable(false)]
        protected DisplayStatus FormDisplayStatus
        {
            // Setting this does not re-enable anything by itself; CallDisplay in CopyForm sets it
            // and then calls ChangeKeyControl.
            get => _displayStatus;
            set => _displayStatus = value;
        }

        /// <summary>
        /// 編集モードを管理するプロパティです。
        /// </summary>
        /// <value>編集モード</value>
        /// <returns>編集モード</returns>
        [System.ComponentModel.Browsable(false)]
        protected EditModeType EditMode
        {
            get => _editMode;
            set => _editMode = value;
        }

        /// <summary>
        /// 終端を管理するプロパティです。
        /// </summary>
        /// <value>終端</value>
        /// <returns>終端</returns>
        [System.ComponentModel.Browsable(false)]
        public FixedType FixedStatus
        {
            get => _fixedStatus;
            set => _fixedStatus = value;
        }

        /// <summary>
        /// 色情報を管理するプロパティです。
        /// </summary>
        /// <value>色情報</value>
        /// <returns>色情報</returns>
        [System.ComponentModel.Browsable(false)]
        public ColorInfo ColorInfo
        {
            // While this is null, SetControlColor returns at once and no control gets the
            // configured colors, so it must be assigned before InitializeForm runs.
            get => _colorInfo;
            set => _colorInfo = value;
        }

        /// <summary>
        /// システム情報を管理するプロパティです。
        /// </summary>
        /// <value>システム情報</value>
        /// <returns>システム情報</returns>
        [System.ComponentModel.Browsable(false)]
        public MySystem MySystem
        {
            get => _mySystem;
            set => _mySystem = value;
        }

        /// <summary>
        /// ユーザ情報を管理するプロパティです。
        /// </summary>
        /// <value>ユーザ情報</value>
        /// <returns>ユーザ情報</returns>
        [System.ComponentModel.Browsable(false)]
        public UserInfo UserInfo
        {
            get => _userInfo;
            set => _userInfo = value;
        }
        //=========================================================
        #endregion

        #region 仮想メソッドの定義
        //********************************************************
        // 仮想メソッドの定義
        //********************************************************

        /// <summary>
        /// 画面項目の初期化を行います。
        /// </summary>
        protected virtual void InitializeControl()
        {
        }

        /// <summary>
        /// 画面項目の書式設定を行います。
        /// </summary>
        protected virtual void SetControlFormat()
        {
        }


        /// <summary>
        /// スプレッドのデータ設定を行います。
        /// </summary>
        protected virtual void SetSpreadSheet()
        {
        }

        /// <summary>
        /// コンボボックスのデータ設定を行います。
        /// </summary>
        protected virtual void SetComboItem()
        {
        }

        /// <summary>
        /// ファンクションキーのプロパティ設定を行います。
        /// </summary>
        protected virtual void SetFuncKeyProperty()
        {
        }

        /// <summary>
        /// ファンクションキーの使用可否を設定します。
        /// </summary>
        protected virtual void ChangeFuncKeyEnabled()
        {
        }
        //=========================================================
        #endregion

        #region 初期化メソッドの定義
        //********************************************************
        // 初期化メソッドの定義
        //********************************************************

        /// <summary>
        /// フォームの初期化を行います。
        /// </summary>
        protected void InitializeForm()
        {
            // コントロールの色を全のコントロールに適用する
            InitOther();
            // Colors are applied before enabling so that every control has its colors set by the
            // time it is enabled or disabled.
            InitKeyControl();
            ChangeKeyControl();
            // The splash is created only in BaseForm_Load, so InitializeForm depends on Load
            // having run first. Load creates it even when it is not shown, which lets this close
            // it without a check.
            _frmSplash.Close();
            _frmSplash.Dispose();
            // Focus moves only after the splash is gone, and DoEvents then handles pending
            // messages so the form repaints in its final state.
            ExcuteFocus();
            System.Windows.Forms.Application.DoEvents();
        }


        /// <summary>
        /// Other系の初期化を行います。
        /// </summary>
        protected virtual void InitOther()
        {
        }

        /// <summary>
        /// コントロール初期化
        /// </summary>
        protected void InitKeyControl()
        {
            // コントロールの色を全のコントロールに適用する
            SetControlColor(Controls);
        }

        /// <summary>
        /// キーコントロールの切り替え
        /// </summary>
        protected void ChangeKeyControl()
        {
            // Starts at the form's own collection; the recursion inside reaches controls nested in
            // panels and group boxes.
            SetKeyControlEnable(Controls);
        }
        //********************************************************

        //********************************************************
        // フォーカス設定
        //********************************************************
        protected void SetFocus(Control control)
        {
            // This only records the target; focus does not move until ExcuteFocus runs.
            _focusControl = control;
        }

        protected void SetFocus(ExSpread spd, int row = 0, int column = 0)
        {
            // The active cell is set only when the sheet has rows. For example, SetFocus(spd, 2,
            // 1) on a five-row sheet activates row 2, column 1. On an empty sheet only the spread
            // itself is recorded as the target.
            if (spd.ActiveSheet.Rows.Count > 0)
            {
                spd.ActiveSheet.SetActiveCell(row, column);
            }

            _focusControl = spd;
        }


        /// <summary>
        /// Unlike SetFocus, this moves focus at once and does not change the target that
        /// ExcuteFocus uses.
        /// </summary>
        protected void SetErrorFocus(Control control)
        {
            _ = control.Focus();
            // Only IExColor controls with AutoColor on turn pink, which marks the field in error;
            // other controls only receive focus.
            if (control is IExColor && ((IExColor)control).AutoColor)
            {
                control.BackColor = System.Drawing.Color.Pink;
            }
        }

        /// <summary>
        /// SetFocus で記録したコントロールへフォーカスを移動します。
        /// </summary>
        protected void ExcuteFocus()
        {
            // Does nothing if no target was recorded, the target was disposed, or the form itself
            // was disposed.
            if (_focusControl is null || _focusControl.IsDisposed || IsDisposed)
            {
                return;
            }

            // 表示前のフォームでは Focus が効かないため、ActiveControl で初期フォーカスにする
            if (_focusControl.CanFocus)
            {
                _ = _focusControl.Focus();
            }
            else if (Contains(_focusControl))
            {
                // Contains checks that the target sits somewhere inside this form, so a control
                // belonging to another form is never made active here.
                ActiveControl = _focusControl;
            }
        }
        //=========================================================
        #endregion

        #region 画面制御メソッドの定義
        //********************************************************
        // 画面制御メソッドの定義
        //********************************************************

        /// <summary>
        /// 色情報の色を IExColor のコントロールに設定します。
        /// </summary>
        /// <param name="controls">コントロールコレクション</param>
        private void SetControlColor(Control.ControlCollection controls)
        {
            // Without ColorInfo the whole control tree is left with its current colors.
            if (_colorInfo is null)
            {
                return;
            }

            foreach (Control control in controls)
            {
                // ボタンは色を変えない。ラベルはラベル色、入力欄は入力欄の色
                if (control is IExColor exColor && exColor.AutoColor && !(control is ButtonBase))
                {
                    // Labels take the label color and every other IExColor control takes the input
                    // color. Buttons, check boxes and radio buttons all derive from ButtonBase and
                    // are skipped by the condition above.
                    var defaultColor = control is Label ? _colorInfo.LabelDefaultColor : _colorInfo.InputDefaultColor;
                    // An empty Color counts as not configured, so the control keeps its existing
                    // DefaultColor.
                    if (!defaultColor.IsEmpty)
                    {
                        exColor.DefaultColor = defaultColor;
                    }
                    // Labels never receive a focus color; only input controls do, and only when
                    // one is configured.
                    if (!(control is Label) && !_colorInfo.InputFocusColor.IsEmpty)
                    {
                        exColor.FocusColor = _colorInfo.InputFocusColor;
                    }
                }

                // 子コントロールにも適用する
                SetControlColor(control.Controls);
            }
        }

        /// <summary>
        /// すべてのコントロールを判断して表示状態を設定します。
        /// </summary>
        /// <param name="controls">コントロールコレクション</param>
        private void SetKeyControlEnable(Control.ControlCollection controls)
        {

            foreach (Control control in controls)
            {
                // Controls that are not IExControl, or whose IsKeyEnabled is false, are left as
                // they are, but their children are still visited.
                if (control is IExControl)
                {
                    var CommonControl = (IExControl)control;
                    if (CommonControl.IsKeyEnabled)
                    {
                        // IsKeyプロパティがTrueだったら
                        if (CommonControl.IsKey)
                        {
                            // Key controls are the opposite of the display state. With NotDisplay,
                            // key fields are enabled and the other fields are disabled. With
                            // Display, key fields are locked and the other fields are opened.
                            switch (_displayStatus)
                            {
                                case DisplayStatus.Display:
                                    {
                                        // 画面表示状態を判断する
                                        control.Enabled = false;
                                        break;
                                    }

                                case DisplayStatus.NotDisplay:
                                    {
                                        // 画面表示状態を判断する
                                        control.Enabled = true;
                                        break;
                                    }
                            }
                        }
                        else
                        {
                            // Non-key controls follow the display state directly, the reverse of
                            // the key branch above.
                            switch (_displayStatus)
                            {
                                case DisplayStatus.Display:
                                    {
                                        // 画面表示状態を判断する。
                                        control.Enabled = true;
                                        break;
                                    }

                                case DisplayStatus.NotDisplay:
                                    {
                                        // 画面表示状態を判断する。
                                        control.Enabled = false;
                                        break;
                                    }
                            }
                        }
                    }
                }

                // 子コントロールにも適用する
                SetKeyControlEnable(control.Controls);
            }
        }
        //=========================================================
        #endregion

        #region CreateParamsの定義
        //********************************************************
        // CreateParams
        //********************************************************

        /// <summary>
        /// フォームのCreateParamsプロパティをオーバーライドして
        /// 閉じるボタンを無効にします。
        /// </summary>
        /// <value>
        /// パラメータ
        /// </value>
        protected override CreateParams CreateParams
        {
            get
            {
                var cp = base.CreateParams;
                // The bit is ORed in, so every style bit already set by the base class is kept.
                cp.ClassStyle = cp.ClassStyle | 0x200;
                return cp;
            }
        }
        #endregion

        #region イベントハンドラの定義
        //********************************************************
        // イベントハンドラの定義
        //********************************************************


        /// <summary>
        /// Loadイベント
        /// </summary>
        /// <param name="sender">オブジェクト</param>
        /// <param name="e">イベント情報</param>
        private void BaseForm_Load(object sender, System.EventArgs e)
        {
            // In the designer, no splash is created and the form is not moved, so _frmSplash stays
            // null there.
            if (DesignMode)
            {
                return;
            }

            // スプラッシュフォームの表示有無と処理
            _frmSplash = new SplashForm();
            if (_showSplash)
            {
                _frmSplash.Show();
                _frmSplash.Refresh();
                // DoEvents lets the splash paint now, before Load finishes and the main form
                // appears.
                System.Windows.Forms.Application.DoEvents();
            }

            // 常にフォームを、プライマリディスプレイの
            // 作業領域の中央に配置します。
            Left = System.Convert.ToInt32((Screen.PrimaryScreen.WorkingArea.Width - Size.Width)/2d);
            // Both coordinates use the primary screen's work area, whichever screen the form ends
            // up on. For example, with a 1920 by 1040 work area and a 1032 by 773 form: Left is
            // (1920 - 1032) / 2 = 444. Top is (1040 - 773) / 2 = 133.5, which Convert.ToInt32
            // rounds to the even value 134. A form larger than the work area gets a negative
            // coordinate.
            Top = System.Convert.ToInt32((Screen.PrimaryScreen.WorkingArea.Height - Size.Height)/2d);
            Refresh();
        }

        /// <summary>
        /// Shownイベント
        /// </summary>
        /// <param name="sender">オブジェクト</param>
        /// <param name="e">イベント情報</param>
        private void BaseForm_Shown(object sender, System.EventArgs e)
        {
            // Any failure is swallowed, for example the ArgumentException a zero-sized panel gives
            // the Bitmap constructor. In that case the band keeps the plain BackColor set by the
            // designer.
            try
            {
                // The bitmap is drawn once and sized to the panel at Shown time, so later resizing
                // does not redraw it. It is not in a using block because the panel keeps it as its
                // background image.
                var tmpBitmap = new System.Drawing.Bitmap(Panel2.Width, Panel2.Height);
                using var g = System.Drawing.Graphics.FromImage(tmpBitmap);
                using var gradientBrush = new System.Drawing.Drawing2D.LinearGradientBrush(
                    g.VisibleClipBounds,
                    System.Drawing.ColorTranslator.FromHtml("#DDECFE"),
                    System.Drawing.ColorTranslator.FromHtml("#9ABCEB"),
                    System.Drawing.Drawing2D.LinearGradientMode.Vertical
                );
                // The vertical brush fills the whole bitmap, blending from the first color at the
                // top to the second at the bottom.
                g.FillRectangle(gradientBrush, g.VisibleClipBounds);
                
                Panel2.BackgroundImage = tmpBitmap;
            }
            catch (Exception)
            {
            }
        }
        //=========================================================
        #endregion

        #region フィールドの定義
        //********************************************************
        // フィールドの定義
        //********************************************************
        /// <summary>
        /// スプラッシュ表示フラグ
        /// </summary>
        private bool _showSplash;

        /// <summary>
        /// スプラッシュフォーム
        /// </summary>
        private SplashForm _frmSplash;

        /// <summary>
        /// 画面表示状態を管理するフィールド
        /// </summary>
        private DisplayStatus _displayStatus;

        /// <summary>
        /// 編集モードを管理するフィールド
        /// </summary>
        private EditModeType _editMode;

        /// <summary>
        /// 終端を管理するフィールド
        /// </summary>
        private FixedType _fixedStatus;

        /// <summary>
        /// システム情報を管理するフィールド
        /// </summary>
        private MySystem _mySystem;

        /// <summary>
        /// ユーザ情報を管理するフィールド
        /// </summary>
        private UserInfo _userInfo;

        /// <summary>
        /// 色情報を管理するフィールド
        /// </summary>
        private ColorInfo _colorInfo;

        /// <summary>
        /// フォーカスコントロール情報を管理するフィールド
        /// </summary>
        private protected Control _focusControl;

        /// <summary>
        /// エラーコントロール情報を管理するフィールド
        /// </summary>
        private Control _errorControl;
        //=========================================================
        #endregion

        protected static BaseForm m_instance;
    }
}
