using System.Windows.Media;

namespace CtrHotel.Model
{
    public static class Globals
    {

        /// <summary>
        /// Returns a new light grey brush on each call, so a caller that changes bridator brush does not
        /// affect other callers.
        /// </summary>
        public static SolidColorBrush GetColoreSfondo()
        {
            return new SolidColorBrush(Color.FromRgb(229, 229, 229));
        }

    }
}
