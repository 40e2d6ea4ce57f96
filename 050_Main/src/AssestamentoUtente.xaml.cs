/*
 * A WPF window shows an error message and lets the user open the error report file, email it, or
 * exit the application. The constructor stores the report path, which VisualizzaReport opens and
 * InviaReport attaches to the email. Each button handler runs its action and then closes the
 * window. Exiting goes through ChiudiProgramma, which releases access through ControlloAttivazione
 * only when a user code is set, then ends the process.
 */
using System;
using System.IO;
using System.Windows;
using System.ComponentModel;
using Libreria;
using System.Data.Common;
using Controlli;

namespace Main
{
    public partial class ErroreWindow : Window
    {
        /// <summary>
        /// Report file path from the constructor; both the open action and the email attachment use
        /// it.
        /// </summary>
        private string NomeFileErrore;
        
        public ErroreWindow(string FileErrore, string messaggioerrore)
        {
            InitializeComponent();
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
            NomeFileErrore = FileErrore;
            label1.TextWrapping = TextWrapping.Wrap;
            label1.IsEnabled = false;
            label1.Focusable = false;
            // A null or empty message is replaced by a fixed Italian text, so the label is never
            // blank.
            label1.Text = string.IsNullOrEmpty(messaggioerrore) ? "Il programma ha eseguito un operazione non valida." : messaggioerrore;
            
            image1.Source = Varie.CaricaImmagine("richiesta.ico");
        }
        
        public void VisualizzaReport()
        {
            Varie.ProcessStart(NomeFileErrore);
        }


        public void InviaReport()
        {
            Libreria.EmailMailKit.DatiEmail infoemail = new Libreria.EmailMailKit.DatiEmail();
            infoemail.listadestinatari = new string[1];
            // Modules 2, 3 and 13 send to the development address; any other module value goes to
            // the support address.
            switch (InfoGlobali.ModuloUtente)
            {
                case 2:
                case 3:
                case 13:
                    infoemail.listadestinatari[0] = "sviluppo@fornitore.example";
                    break;
                default:
                    infoemail.listadestinatari[0] = "assistenza@fornitore.example";
                    break;
            }
            infoemail.emailmittente = "sviluppo@fornitore-posta.example";
            infoemail.nomemittente = "Assistenza";
            infoemail.ServerSMTP = "smtps.aruba.it";
            infoemail.PortaSMTP = 465;
            infoemail.Username = "sviluppo@fornitore-posta.example";
            infoemail.Password = "<SMTP_PASSWORD>";
            infoemail.swSSL = true;
            infoemail.oggetto = "Errore Procedura";
            // The body has one line each for the client, user, current company, current database,
            // OS version and runtime version.
            infoemail.corpomessaggio = "Errore Procedura" + Environment.NewLine;
            infoemail.corpomessaggio += "Ragione Sociale Cliente" + Libreria.InfoGlobali.NomeCliente + Environment.NewLine;
            infoemail.corpomessaggio += "Utente" + Libreria.InfoGlobali.DescrizioneUtente + Environment.NewLine;
            infoemail.corpomessaggio += "Azienda Corrente: " + Libreria.InfoGlobali.AziendaCorrente + Environment.NewLine;
            infoemail.corpomessaggio += "Database Corrente: " + Libreria.InfoGlobali.DatabaseCorrente + Environment.NewLine;
            infoemail.corpomessaggio += "Sistema Operativo Utente: " + Environment.OSVersion + Environment.NewLine;
            infoemail.corpomessaggio += "Versione .Net Framework Utente: " + Environment.Version + Environment.NewLine;
            infoemail.fileattach = NomeFileErrore;
            var risulta = Libreria.EmailMailKit.EmailSent(infoemail);
            // EmailSent signals success only with the exact string "Email inviata"; any other
            // returned text is shown to the user as the error.
            if (risulta != "Email inviata")
                MessageBox.Show("Errore invio email : " + risulta, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
        }

        private void client_SendCompleted(object sender, AsyncCompletedEventArgs e)
        {
            File.Delete(NomeFileErrore);
        }
        
        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            VisualizzaReport();
            Close();
        }

        private void btnInvia_Click(object sender, RoutedEventArgs e)
        {
            InviaReport();
            Close();
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            ChiudiProgramma();
            Close();
        }

        private void ChiudiProgramma()
        {
            // Access is released only when a user code is set.
            if (!string.IsNullOrEmpty(Libreria.InfoGlobali.CodiceUtente))
                ControlloAttivazione.ChiudiAccessi();
            // Environment.Exit ends the whole process with code 0, not just this window.
            Environment.Exit(0);
        }
    }
}
