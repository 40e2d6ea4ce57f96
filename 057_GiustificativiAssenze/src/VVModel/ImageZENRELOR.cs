/*
 * Image control with one extra WPF dependency property, ParametroAggiuntivo, so XAML can attach
 * any object for event handlers to read.
 */
using System.Windows;
using System.Windows.Controls;

namespace GiustificativiAssenze.VVModel
{
    public class ImageZENRELOR : Image
    {
        public static readonly DependencyProperty Parametro = DependencyProperty.Register("ParametroAggiuntivo", typeof(object), typeof(ImageZENRELOR));
        public object ParametroAggiuntivo
        {
            get { return GetValue(Parametro); }
            set { SetValue(Parametro, value); }
        }
    }
}
