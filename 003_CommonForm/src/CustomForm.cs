/*
 * Declares a BaseForm subclass that adds nothing beyond the base constructor.
 */
namespace CommonForm
{
    /// <summary>
    /// 独自のボタンを持つ画面（ダイアログ等）の基本フォームです。
    /// </summary>
    public class CustomForm : BaseForm
    {
        public CustomForm() : base()
        {
        }
    }
}
