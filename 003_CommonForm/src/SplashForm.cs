namespace CommonForm
{
    /// <summary>
    /// 画面の読み込み中に表示するスプラッシュフォームです。
    /// </summary>
    public partial class SplashForm : System.Windows.Forms.Form
    {
        public SplashForm() : base()
        {
            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();
        }
    }
}
