/*
 * A user control that exposes one bindable Brush, SelectedColor, which starts as null; the
 * constructor only loads the control's XAML content and sets nothing else.
 */
using LibreriaMagazzino;
using Microsoft.Win32;
using System.Windows;
using System.Windows.Media;
using System.Windows.Controls;
using System.ComponentModel.DataAnnotations;
using GestioneAnagrafica;
using LibreriaContabilita;
using Libreria;
using GestioneAnagrafica.Model;
using System.Windows.Controls.Primitives;
using LibreriaMagazzino.Model;

namespace ClientiFornitori
{
    /// <summary>
    /// Interaction logic for Colorpicker.xaml
    /// </summary>
    public partial class Colorpicker : UserControl
    {
        /// <summary>
        /// SelectedColor is registered as a dependency property so that XAML bindings, styles and
        /// triggers can set it; the null default means no colour until one is assigned.
        /// </summary>
        public static readonly DependencyProperty SelectedColorProperty =
            DependencyProperty.Register("SelectedColor", typeof(Brush), typeof(Colorpicker),
                new UIPropertyMetadata(null));

        /// <summary>
        /// WPF bindings call GetValue and SetValue directly, so any logic added to this wrapper
        /// would be skipped when the value comes from XAML.
        /// </summary>
        public Brush SelectedColor
        {
            get { return (Brush)GetValue(SelectedColorProperty); }
            set { SetValue(SelectedColorProperty, value); }
        }

        public Colorpicker()
        {
            InitializeComponent();
        }
    }
}
