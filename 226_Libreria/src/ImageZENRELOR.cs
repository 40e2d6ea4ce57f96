using System.Windows;
using System.Windows.Controls;

namespace Libreria
{
    /// <summary>
    /// Image control that carries one extra value of any type, so a handler can read what the
    /// element refers to (ParametroAggiuntivo, beside Tag).
    /// </summary>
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
