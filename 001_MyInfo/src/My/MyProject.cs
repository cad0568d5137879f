/*
 * Exposes a single shared MyComputer instance, created once with the class, through Computer.
 */
namespace MyInfo.My {
    
    /// <summary>
    /// My 名前空間の入口（Computer）を提供します。
    /// </summary>
    internal static class MyProject {
        private static readonly MyComputer _computer = new MyComputer();

        internal static MyComputer Computer {
            get { return _computer; }
        }
    }
}
