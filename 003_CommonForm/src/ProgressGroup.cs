/*
 * Shows and advances the progress group of the print and search forms; Show resets the bar before
 * Update adds steps to it.
 */
using System;
using System.Windows.Forms;

namespace CommonForm
{
    /// <summary>
    /// 検索・印刷画面の進捗状況グループ（メッセージ・プログレスバー・中止ボタン）の表示を行います。
    /// </summary>
    internal static class ProgressGroup
    {
        /// <summary>
        /// 進捗状況を表示します。showBar が False の時はメッセージだけ表示します。
        /// </summary>
        internal static void Show(GroupBox group, ProgressBar bar, Label message, int max, bool showBar)
        {
            bar.Minimum = 0;
            bar.Maximum = Math.Max(max, 0);
            bar.Value = 0;
            bar.Visible = showBar;
            message.Text = showBar ? "0 / " + bar.Maximum + " 件" : "データを取得しています…";
            group.Visible = true;
            group.BringToFront();
            group.Refresh();
        }

        /// <summary>
        /// 進捗を進め、中止ボタンを押せるようにイベントを処理します。
        /// </summary>
        internal static void Update(ProgressBar bar, Label message, int step)
        {
            // Steps stop at Maximum: with Maximum 10 and Value 9, a step of 3 gives 10.
            bar.Value = Math.Min(bar.Maximum, bar.Value + step);
            message.Text = bar.Value + " / " + bar.Maximum + " 件";
            // Pumps pending messages so a click on the stop button is handled before the caller's
            // next step.
            Application.DoEvents();
        }
    }
}
