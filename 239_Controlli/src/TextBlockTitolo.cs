using System.Windows;
using System.Windows.Media;

namespace Controlli
{
    /// <summary>
    /// Text block for the title of a screen: Segoe UI 14, bold.
    /// </summary>
    public class TextBlockTitolo : TextBlock
    {
        public TextBlockTitolo()
        {
            FontFamily = new FontFamily("Segoe UI");
            FontSize = 14;
            FontWeight = FontWeights.Bold;
        }
    }
}
