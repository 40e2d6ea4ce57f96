using System.Windows;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Asks for a password before a protected operation. DialogResult is true only when the
    /// password passes Varie.ControlloPassword against the expected one (or, with none expected,
    /// against the rule of the given type); closing or cancelling leaves it false.
    /// </summary>
    public partial class WPFInputPassword : Window
    {
        private readonly string passwordattesa;
        private readonly string tipo;

        public WPFInputPassword(string passwordattesa, string tipo)
        {
            InitializeComponent();
            this.passwordattesa = passwordattesa;
            this.tipo = tipo;
            Loaded += (s, e) => txtPassword.Focus();
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = Libreria.Varie.ControlloPassword(txtPassword.Password, passwordattesa, tipo);
        }
    }
}
