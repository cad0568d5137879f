/*
 * Two enums name fixed integer codes; casting them gives 0, 103 or 104.
 */
namespace CommonForm
{
    /// <summary>削除区分（0:有効）</summary>
    public enum 削除区分
    {
        有効 = 0
    }

    /// <summary>名称マスタの検索カテゴリー（区分ＩＤ）</summary>
    public enum eSearch
    {
        業者 = 103,
        納品先 = 104
    }
}
