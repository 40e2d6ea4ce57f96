using System.Windows;

namespace Controlli
{
    /// <summary>
    /// The label of a ComboRicerca: TestoLabel shows its text above the combo, as LabelTextBox
    /// does for a field.
    /// </summary>
    public static class LabelComboRicerca
    {
        public static readonly DependencyProperty TestoLabelProperty = DependencyProperty.RegisterAttached("TestoLabel", typeof(string), typeof(LabelComboRicerca),
                                                                                                         new PropertyMetadata(null, LabelTextBox.OnTestoLabelChanged));

        public static string GetTestoLabel(DependencyObject d) { return (string)d.GetValue(TestoLabelProperty); }
        public static void SetTestoLabel(DependencyObject d, string value) { d.SetValue(TestoLabelProperty, value); }
    }
}
