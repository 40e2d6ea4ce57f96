using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace Certificazioni
{
	public partial class Page1 : Page
	{   
        private Certificazioni.VVModel.CertificazioniVVM model = null;
        public Page1()
		{
			this.InitializeComponent();
            Certificazioni.DataAccess.CertificazioniProvider provider = new DataAccess.CertificazioniProvider();
            model = new Certificazioni.VVModel.CertificazioniVVM(provider);
            // The view takes the model in bridator constructor and registers itself on it, so the model
            // has to exist first.
            UCCertificazioni ucCertificazioni = new UCCertificazioni(model);
            // Inizializza della lista delle pagine utente e aggiunge la prima pagina
            model.ListaUC = new Stack<UserControl>(20);
            model.ListaUC.Push(ucCertificazioni);
            zenrelorGrid1.Children.Add(ucCertificazioni);
        }
    }
}
