using System.Diagnostics;
using System;
using System.Collections;
using System.Data;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace CommonForm
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class CopyForm : BaseForm
    {

        private System.Collections.Hashtable _param;

        private System.Data.DataTable _copyData;

        [System.Diagnostics.DebuggerNonUserCode()]
        public CopyForm() : base()
        {

            // この呼び出しは、Windows フォーム デザイナーで必要です。
            InitializeComponent();
        }

        // Form は Dispose をオーバーライドしてコンポーネント一覧をクリーンアップします。
        [System.Diagnostics.DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            if (disposing && components is object)
            {
                components.Dispose();
            }

            base.Dispose(disposing);
        }

        // Windows フォーム デザイナーで必要です。
        private System.ComponentModel.IContainer components;

        // メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
        // Windows フォーム デザイナーを使用して変更できます。  
        // コード エディターを使って変更しないでください。
        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            var CopyForm_DesignerResourceManager = new System.ComponentModel.ComponentResourceManager(typeof(CopyForm));
            ((System.ComponentModel.ISupportInitialize)Panel2).BeginInit();
            Panel2.SuspendLayout();
            SuspendLayout();
            // 
            // Panel2
            // 
            
            Panel2.BackgroundImage = (Image)CopyForm_DesignerResourceManager.GetObject("Panel2.BackgroundImage");
            
            Panel2.Size = new System.Drawing.Size(804, 83);
            // 
            // CopyForm
            // 
            
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            
            ClientSize = new System.Drawing.Size(804, 578);
            
            Name = "CopyForm";
            ((System.ComponentModel.ISupportInitialize)Panel2).EndInit();
            Panel2.ResumeLayout(false);
            Panel2.PerformLayout();
            ResumeLayout(false);
        }




        #region プロパティの定義
        //********************************************************
        // プロパティの定義
        //********************************************************

        /// <summary>
        /// パラメータ情報を管理するプロパティです。
        /// </summary>
        /// <value>パラメータ</value>
        /// <returns>パラメータ</returns>
        public System.Collections.Hashtable Param
        {
            get => _param;
            set => _param = value;
        }

        /// <summary>
        /// コピー情報を管理するプロパティです。
        /// </summary>
        /// <value>コピー情報</value>
        /// <returns>コピー情報</returns>
        public System.Data.DataTable CopyData
        {
            get => _copyData;
            set => _copyData = value;
        }
        //=========================================================
        #endregion

        #region メソッドの定義
        //********************************************************
        // メソッドの定義
        //********************************************************

        /// <summary>
        /// 画面を表示する前の処理を行います。
        /// </summary>
        /// <returns>True - 表示, False - 非表示</returns>
        protected bool CallDisplay()
        {
            // 画面処理（初期化／コントロール／ファンクションキーの使用可否）
            if (Display())
            {
                // ビジネスロジックが True の場合に表示する
                FormDisplayStatus = DisplayStatus.Display;
            }
            else
            {
                // ビジネスロジックが False の場合には非表示
                FormDisplayStatus = DisplayStatus.NotDisplay;
                ProcessCancel();
            }

            ChangeKeyControl();
            ChangeFuncKeyEnabled();
            ExcuteFocus();
            return true;
        }

        /// <summary>
        /// 画面の表示を行います。
        /// </summary>
        /// <returns>True - 可, False - 不可</returns>
        protected virtual bool Display()
        {
            return true;
        }

        /// <summary>
        /// 複写をクリックした時の処理を行います。
        /// </summary>
        /// <returns>True - 可, False - 不可</returns>
        protected virtual bool CopyClick()
        {
            return true;
        }

        /// <summary>
        /// 閉じるをクリックした時の処理を行います。
        /// </summary>
        /// <returns>True - 可, False - 不可</returns>
        protected virtual bool CloseClick()
        {
            return true;
        }

        /// <summary>
        /// 画面に表示してよいか判断し、処理します。
        /// </summary>
        /// <returns>True - 可, False - 不可</returns>
        protected virtual bool IsDisplay()
        {
            return true;
        }

        /// <summary>
        /// 選択後の処理を行います。
        /// </summary>
        /// <returns>True - 表示, False - 非表示</returns>
        protected virtual bool ProcessDisplay()
        {
            return true;
        }

        /// <summary>
        /// 複写後の処理を行います。
        /// </summary>
        /// <returns>True - 処理終了, False - 処理続行</returns>
        protected virtual bool ProcessCopy()
        {
            return true;
        }

        /// <summary>
        /// キャンセルの処理を行います。
        /// </summary>
        /// <returns>True - 処理終了, False - 処理続行</returns>
        protected virtual bool ProcessCancel()
        {
            return true;
        }

        /// <summary>
        /// 終了時の処理を行います。
        /// </summary>
        /// <returns>True - 処理終了, False - 処理続行</returns>
        protected virtual bool ProcessClose()
        {
            return true;
        }
        //=========================================================
        #endregion

        #region イベントの定義
        //********************************************************
        // イベントハンドラの定義
        //********************************************************

        /// <summary>
        /// 複写クリックイベント
        /// </summary>
        /// <param name="sender">オブジェクト</param>
        /// <param name="e">イベント情報</param>
        private void FuncCopy_Click(object sender, EventArgs e)
        {
            if (CopyClick())
            {
                Close();
            }
        }

        /// <summary>
        /// 閉じるクリックイベント
        /// </summary>
        /// <param name="sender">オブジェクト</param>
        /// <param name="e">イベント情報</param>
        private void FuncClose_Click(object sender, EventArgs e)
        {
            if (CloseClick())
            {
                Close();
            }
        }
        //=========================================================
        #endregion


    }
}
