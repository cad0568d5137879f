/*
 * Adds copy and close buttons to the bottom-right of the form when it loads and wires each button
 * to its click handler.
 */
using System;
using System.Windows.Forms;

namespace CommonForm
{
    public partial class CopyForm
    {
        // 複写・閉じるボタン（クリックイベントは CopyForm.Designer.cs に定義）
        private readonly Button FuncCopy = new Button() { Name = "FuncCopy", Text = "複写", Size = new System.Drawing.Size(80, 40), Anchor = AnchorStyles.Bottom | AnchorStyles.Right };
        private readonly Button FuncClose = new Button() { Name = "FuncClose", Text = "閉じる", Size = new System.Drawing.Size(80, 40), Anchor = AnchorStyles.Bottom | AnchorStyles.Right };

        /// <summary>
        /// Loadイベント前にボタンを配置し、クリックイベントを結び付けます。
        /// </summary>
        protected override void OnLoad(EventArgs e)
        {
            // This check stops a second OnLoad from adding the buttons again or subscribing their
            // handlers twice.
            if (!Controls.Contains(FuncCopy))
            {
                // Both buttons are 80 wide. Close spans width-90 to width-10 and copy spans
                // width-176 to width-96, which leaves a 6-pixel gap between them and a 10-pixel
                // bottom margin.
                FuncCopy.Location = new System.Drawing.Point(ClientSize.Width - 176, ClientSize.Height - 50);
                FuncClose.Location = new System.Drawing.Point(ClientSize.Width - 90, ClientSize.Height - 50);
                FuncCopy.Click += FuncCopy_Click;
                FuncClose.Click += FuncClose_Click;
                Controls.AddRange(new Control[] { FuncCopy, FuncClose });
            }

            base.OnLoad(e);
        }
    }
}
