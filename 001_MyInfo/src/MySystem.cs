/*
 * Keeps one company's profile in static fields shared by the whole process: names, postal code,
 * address lines, phone, fax, representative, founding date, closing day, fiscal-year start and tax
 * rounding. SetData fills these fields from the first row of a DataTable. The instance properties
 * only read the shared fields, so every MySystem object sees the same values. The constructor
 * writes those statics back to empty or zero, so creating an instance after SetData discards the
 * loaded profile; SetData must run after any construction.
 */
using System.Data;
using MyUtility;
using Microsoft.VisualBasic.CompilerServices;

namespace MyInfo
{
    /// <summary>
    /// 自社情報
    /// </summary>
    public class MySystem
    {
        #region "共有変数"
        /// <summary>
        /// Static rather than per-instance, so a value set once through SetData is visible to all
        /// instances, including code that never called SetData.
        /// </summary>
        private static string _kaisya_name;
        private static string _kaisya_ryaku;
        private static string _post;
        private static string _adr1;
        private static string _adr2;
        private static string _tel;
        private static string _fax;
        private static string _daihyosya;
        /// <summary>
        /// Dates and days are held as integers with no range or format check, so any integer the
        /// source column converts to is kept as it is.
        /// </summary>
        private static int _setsuritsu_bi;
        private static int _tuki_shime;
        private static int _nendo_kaishi_Tukihi;
        private static int _tax_rnd_kbn;
        private static string _tax_rnd_kbnName;
        private static int _daykbn;
        private static int _color_kbn;
        #endregion

        ///初期化
        public MySystem()
        {
            // Strings become empty rather than null, so the string properties return empty
            // straight after construction. _color_kbn is not touched here and keeps its last
            // value.
            _kaisya_name = string.Empty;
            _kaisya_ryaku = string.Empty;
            _post = string.Empty;
            _adr1 = string.Empty;
            _adr2 = string.Empty;
            _tel = string.Empty;
            _fax = string.Empty;
            _daihyosya = string.Empty;
            _setsuritsu_bi = 0;
            _tuki_shime = 0;
            _nendo_kaishi_Tukihi = 0;
            _tax_rnd_kbn = 0;
            _daykbn = 0;
            _tax_rnd_kbn = 0;
            _tax_rnd_kbnName = string.Empty;
        }

        #region "プロパティ"
        /// <summary>
        /// 会社名称
        /// </summary>
        public string KaisyaName
        {
            get
            {
                return _kaisya_name;
            }
        }
        /// <summary>
        /// 会社略名
        /// </summary>
        public string KaisyaRyaku
        {
            get
            {
                return _kaisya_ryaku;
            }
        }
        /// <summary>
        /// 郵便番号
        /// </summary>
        public string Post
        {
            get
            {
                return _post;
            }
        }
        /// <summary>
        /// 住所１
        /// </summary>
        public string Adr1
        {
            get
            {
                return _adr1;
            }
        }
        /// <summary>
        /// 住所２
        /// </summary>
        public string Adr2
        {
            get
            {
                return _adr2;
            }
        }
        /// <summary>
        /// 電話番号
        /// </summary>
        public string Tel
        {
            get
            {
                return _tel;
            }
        }
        /// <summary>
        /// FAX番号
        /// </summary>
        public string Fax
        {
            get
            {
                return _fax;
            }
        }
        /// <summary>
        /// 代表者
        /// </summary>
        public string Daihyosya
        {
            get
            {
                return _daihyosya;
            }
        }
        /// <summary>
        /// 設立日
        /// </summary>
        public int SetsuritsuBi
        {
            get
            {
                return _setsuritsu_bi;
            }
        }
        /// <summary>
        /// 月締日
        /// </summary>
        public int TukiShime
        {
            get
            {
                return _tuki_shime;
            }
        }
        /// <summary>
        /// 年度開始月日
        /// </summary>
        public int NendoKaishiBi
        {
            get
            {
                return _nendo_kaishi_Tukihi;
            }
        }
        /// <summary>
        /// 消費税端数区分
        /// </summary>
        public int TaxRndKbn
        {
            get
            {
                return _tax_rnd_kbn;
            }
        }
        /// <summary>
        /// 消費税端数区分名
        /// </summary>
        public string TaxRndKbnName
        {
            get
            {
                return _tax_rnd_kbnName;
            }
        }
        /// <summary>
        /// 日付表記区分
        /// </summary>
        public int Daykbn
        {
            get
            {
                return _daykbn;
            }
        }
        /// <summary>
        /// 色区分
        /// </summary>
        public int ColorKbn
        {
            get
            {
                return _color_kbn;
            }
        }
        #endregion

        /// <summary>
        /// 自社情報の設定
        /// </summary>
        /// <param name="data">自社情報</param>
        public static void SetData(ref DataTable data)
        {
            // An empty table returns early and leaves the shared fields exactly as they were,
            // whether loaded earlier or reset by the constructor. When the table has several rows,
            // only row 0 is read.
            if (data.Rows.Count == 0)
            {
                return;
            }

            //値の設定
            _kaisya_name = clsUtil.nz(data.Rows[0]["会社名称"], string.Empty).ToString();
            _kaisya_ryaku = clsUtil.nz(data.Rows[0]["会社略名"], string.Empty).ToString();
            _post = clsUtil.nz(data.Rows[0]["郵便番号"], string.Empty).ToString();
            _adr1 = clsUtil.nz(data.Rows[0]["住所１"], string.Empty).ToString();
            _adr2 = clsUtil.nz(data.Rows[0]["住所２"], string.Empty).ToString();
            _tel = clsUtil.nz(data.Rows[0]["電話番号"], string.Empty).ToString();
            _fax = clsUtil.nz(data.Rows[0]["ファックス番号"], string.Empty).ToString();
            _daihyosya = clsUtil.nz(data.Rows[0]["代表者名"], string.Empty).ToString();
            // Conversions.ToInteger accepts numbers and numeric strings, so "20" gives 20. It
            // throws InvalidCastException for text it cannot parse, again after the string fields
            // were replaced.
            _setsuritsu_bi = Conversions.ToInteger(clsUtil.nz(data.Rows[0]["設立日"], 0));
            _tuki_shime = Conversions.ToInteger(clsUtil.nz(data.Rows[0]["自社月締日"], 0));
            _nendo_kaishi_Tukihi = Conversions.ToInteger(clsUtil.nz(data.Rows[0]["年度開始月日"], 0));
            _tax_rnd_kbn = Conversions.ToInteger(clsUtil.nz(data.Rows[0]["消費税端数区分"], 0));
            // Maps the rounding code to its display name: 0 gives 四捨五入, 1 gives 切上 and 2 gives 切捨.
            // Any other code matches no case, so _tax_rnd_kbnName keeps whatever it held before,
            // such as the name from an earlier load.
            switch (_tax_rnd_kbn)
            {
                case 0:
                    _tax_rnd_kbnName = "四捨五入";
                    break;
                case 1:
                    _tax_rnd_kbnName = "切上";
                    break;
                case 2:
                    _tax_rnd_kbnName = "切捨";
                    break;
            }
            // The date-format and colour codes are not read from the table. Every load sets both
            // to 0, replacing any earlier value.
            _daykbn = 0;
            _color_kbn = 0;
        }
    }
}
