/*
 * A user control that exposes ItemsSource, Text and DefaultText as dependency properties. Text is
 * derived from ItemsSource and is refreshed when the CLR ItemsSource setter runs or a click
 * reaches CheckBox_Click.
 */
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    /// <summary>
    /// Interaction logic for ComboConCheckboxes.xaml
    /// </summary>
    public partial class ComboConCheckboxes : UserControl
    {
        public ComboConCheckboxes()
        {
            InitializeComponent();
        }

        public static readonly DependencyProperty ItemsSourceProperty =
            DependencyProperty.Register("ItemsSource", typeof(object), typeof(ComboConCheckboxes), new UIPropertyMetadata(null));

        public static readonly DependencyProperty TextProperty =
    DependencyProperty.Register("Text", typeof(string), typeof(ComboConCheckboxes), new UIPropertyMetadata(string.Empty));

        public static readonly DependencyProperty DefaultTextProperty =
    DependencyProperty.Register("DefaultText", typeof(string), typeof(ComboConCheckboxes), new UIPropertyMetadata(string.Empty));

        public object ItemsSource
        {
            get { return GetValue(ItemsSourceProperty); }
            // SetText runs after SetValue so that it reads the new source.
            set { SetValue(ItemsSourceProperty, value); SetText(); }
        }

        public string Text
        {
            get { return (string)GetValue(TextProperty); }
            set { SetValue(TextProperty, value); }
        }

        public string DefaultText
        {
            get { return (string)GetValue(DefaultTextProperty); }
            set { SetValue(DefaultTextProperty, value); }
        }

        private void CheckBox_Click(object sender, RoutedEventArgs e)
        {
            SetText();
        }

        private void SetText()
        {
            // Text becomes the source's ToString, or DefaultText when the source is null. An empty
            // result also falls back, so a source whose ToString gives an empty string shows
            // DefaultText too.
            Text = ItemsSource != null ? ItemsSource.ToString() : DefaultText;

            if (string.IsNullOrEmpty(Text))
            {
                Text = DefaultText;
            }
        }
    }
}
