/*
 * Lets a PasswordBox's password take part in data binding through a string attached property that
 * is kept in step both ways. A change to the property writes the new text into the box. The box's
 * PasswordChanged handler writes typed text back into the property.
 */
using System.Windows;
using System.Windows.Controls;

namespace Controlli
{
    public class BindingPasswordBox
    {
        /// <summary>
        /// Shared by every box. It is true only while PasswordChanged is pushing typed text into
        /// the property, so the change callback then leaves Password untouched.
        /// </summary>
        private static bool _updating = false;

        public static readonly DependencyProperty BindingPasswordBoxProperty =
            DependencyProperty.RegisterAttached("BindingPasswordBox", typeof(string), typeof(BindingPasswordBox),
            new FrameworkPropertyMetadata(string.Empty, OnBoundPasswordChanged));

        public static string GetBindingPasswordBox(DependencyObject d) =>
            (string)d.GetValue(BindingPasswordBoxProperty);

        public static void SetBindingPasswordBox(DependencyObject d, string value) =>
            d.SetValue(BindingPasswordBoxProperty, value);

        private static void OnBoundPasswordChanged(DependencyObject d, DependencyPropertyChangedEventArgs e)
        {
            var passwordBox = d as PasswordBox;
            if (passwordBox != null)
            {
                // The handler is detached and reattached around each change, so a box holds at
                // most one copy of it however often the value is set.
                passwordBox.PasswordChanged -= PasswordChanged;
            }

            if (e.NewValue != null)
            {
                if (!_updating)
                {
                    passwordBox.Password = e.NewValue.ToString();
                }
            }
            else
            {
                passwordBox.Password = string.Empty;
            }

            passwordBox.PasswordChanged += PasswordChanged;
        }

        private static void PasswordChanged(object sender, RoutedEventArgs e)
        {
            var passwordBox = sender as PasswordBox;
            _updating = true;
            SetBindingPasswordBox(passwordBox, passwordBox.Password);
            _updating = false;
        }
    }
}
