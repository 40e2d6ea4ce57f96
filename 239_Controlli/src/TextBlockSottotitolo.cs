using System.Windows;
using System.Windows.Media;

namespace Controlli
{
    /// <summary>
    /// Text block for the subtitle of a screen: Segoe UI 12, semibold.
    /// </summary>
    public class TextBlockSottotitolo : TextBlock
    {
        public TextBlockSottotitolo()
        {
            FontFamily = new FontFamily("Segoe UI");
            FontSize = 12;
            FontWeight = FontWeights.SemiBold;
        }
    }
}
