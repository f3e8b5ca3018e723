/*
 * Gives the project one shared MyApplication instance through a static Application property that
 * editors hide from completion lists.
 */
namespace CustomAction.My
{
    [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("MyTemplate", "8.0.0.0")]
    internal static class MyProject
    {
        /// <summary>
        /// Created once, when MyProject is first used, so every read of Application returns this
        /// same object.
        /// </summary>
        private static readonly MyApplication m_MyApplication = new MyApplication();

        [global::System.ComponentModel.Design.HelpKeywordAttribute("My.Application")]
        internal static MyApplication Application => m_MyApplication;
    }
}
