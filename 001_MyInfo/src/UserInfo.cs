/*
 * Carries the signed-in user's code, name and permission value, plus the terminal name, as
 * settable string properties. Only the terminal name gets a value at construction; the other three
 * stay null until a caller assigns them.
 */
namespace MyInfo
{
    /// <summary>
    /// ユーザー情報
    /// </summary>
    public class UserInfo
    {
        #region "共有変数"
        //端末名
        private string _svMyName;
        //ログイン者コード
        private string _sLoginCode;
        //ログイン者名称
        private string _sLoginNM;
        //ログイン者権限
        private string _sLoginMenuNo;
        #endregion

        ///初期化
        public UserInfo()
        {
            // The computer name is copied here once, so a later rename is not reflected, though
            // the SvMyName setter can replace it.
            this._svMyName = My.MyProject.Computer.Name;
        }

        #region "プロパティ"
        /// <summary>
        /// 端末名
        /// </summary>
        public string SvMyName
        {
            get { return this._svMyName; }
            set { this._svMyName = value; }
        }
        /// <summary>
        /// ログイン者コード
        /// </summary>
        public string LoginCode
        {
            get { return this._sLoginCode; }
            set { this._sLoginCode = value; }
        }
        /// <summary>
        /// ログイン者名称
        /// </summary>
        public string LoginNM
        {
            get { return this._sLoginNM; }
            set { this._sLoginNM = value; }
        }
        /// <summary>
        /// ログイン者権限
        /// </summary>
        public string LoginMenuNo
        {
            get { return this._sLoginMenuNo; }
            set { this._sLoginMenuNo = value; }
        }
        #endregion
    }
}
