using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    /// <summary>
    /// The label of a field: TestoLabel, attached to a Controlli.TextBox, shows its text above the
    /// field.
    /// </summary>
    public static class LabelTextBox
    {
        public static readonly DependencyProperty TestoLabelProperty = DependencyProperty.RegisterAttached("TestoLabel", typeof(string), typeof(LabelTextBox),
                                                                                                         new PropertyMetadata(null, OnTestoLabelChanged));

        public static string GetTestoLabel(DependencyObject d) { return (string)d.GetValue(TestoLabelProperty); }
        public static void SetTestoLabel(DependencyObject d, string value) { d.SetValue(TestoLabelProperty, value); }

        /// <summary>
        /// The first time, the control's content moves into a panel under the label, and a control
        /// of fixed height grows by the label's height; later, only the text changes.
        /// </summary>
        internal static void OnTestoLabelChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            if (d is not UserControl controllo)
                return;
            if (controllo.Content is StackPanel pannello && pannello.Tag == TestoLabelProperty)
            {
                ((System.Windows.Controls.TextBlock)pannello.Children[0]).Text = (string)e.NewValue;
                return;
            }
            var etichetta = new System.Windows.Controls.TextBlock { Text = (string)e.NewValue, FontSize = 11, Height = 16 };
            var contenuto = (UIElement)controllo.Content;
            controllo.Content = null;
            pannello = new StackPanel { Tag = TestoLabelProperty };
            pannello.Children.Add(etichetta);
            if (contenuto != null)
                pannello.Children.Add(contenuto);
            controllo.Content = pannello;
            if (!double.IsNaN(controllo.Height))
                controllo.Height += etichetta.Height;
        }
    }
}
