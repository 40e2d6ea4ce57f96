using System.Windows.Controls;
using Presenze.Model;

namespace Presenze.ControlliPresenze
{
    /// <summary>
    /// I codici presenza di un giorno, uno per casella ("rigodettaglio1", "rigodettaglio2"...):
    /// la prima e quelle con un codice sono attive, le altre si attivano una alla volta
    /// </summary>
    public partial class UCPresenzeGruppoCodice : UserControl
    {
        public UCPresenzeGruppoCodice(Presenze.Model.Presenze model)
        {
            InitializeComponent();
            DataContext = model;
            int numero = 0;
            foreach (PresenzeGestioneCodici codice in model.PresenzeGestioneCodici)
            {
                numero++;
                UCPresenzeCodice uc = new UCPresenzeCodice(codice);
                uc.PresenzeGestione = model;
                uc.Name = "rigodettaglio" + numero.ToString();
                uc.IsEnabled = numero == 1 || codice.CodicePresenza != null;
                splCodici.Children.Add(uc);
            }
        }
    }
}
