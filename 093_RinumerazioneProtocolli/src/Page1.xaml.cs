using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.DataAccess;
using Controlli;
using RinumerazioneProtocolli.VVModel;
using RinumerazioneProtocolli.DataAccess;

namespace RinumerazioneProtocolli
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        RinumerazioneProtocolliVVM model = null;

        public Page1()
        {
            InitializeComponent();

            RinumerazioneProtocolliProvider provider = new RinumerazioneProtocolliProvider();
            model = new RinumerazioneProtocolliVVM(provider);
            UCRinumerazioneProtocolli UCRI = new UCRinumerazioneProtocolli(model);

            // The stack starts with the renumbering control as bridator only entry, pushed here so the
            // stack and the grid hold the same control.
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(UCRI);

            // The control is added to the grid only after the model's stack is set, so the stack
            // is never null once the control is shown.
            zenrelorGrid1.Children.Add(UCRI);
        }
    }
}
