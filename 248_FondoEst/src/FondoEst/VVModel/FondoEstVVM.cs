/*
 * Holds the month, year and company of the fund export page and builds the export file. The
 * constructor copies all three from InfoGlobali. FileCommand asks whether to export one company or
 * all of them. It then fetches the companies from FondoEstProvider.GetDati and serializes them as
 * XML into a file the user picks. EsciCommand closes the page.
 */
namespace FondoEst.VVModel
{
    using Libreria;
    using Controlli;
    using Controlli.Command;
    using System.Windows;
    using System.IO;
    using System.Xml.Serialization;
    using Microsoft.Win32;

    public class FondoEstVVM : ZENRELORModel
    {
        private DataAccess.FondoEstProvider provider;
        private int mesecorrente;
        public int MeseCorrente
        {
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
            get
            {
                return mesecorrente;
            }
        }

        private int annocorrente;
        public int AnnoCorrente
        {
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
            get
            {
                return annocorrente;
            }
        }
        private int idaziendacorrente;
        public int IdAziendaCorrente
        {
            set
            {
                idaziendacorrente = value;
                OnPropertyChanged("IdAziendaCorrente");
            }
            get
            {
                return idaziendacorrente;
            }
        }

        public DelegateCommand EsciCommand { get; private set; }
        public DelegateCommand FileCommand { get; private set; }

        public FondoEstVVM(DataAccess.FondoEstProvider provider)
        {
            this.provider = provider;
            AnnoCorrente = InfoGlobali.AnnoCorrente;
            MeseCorrente = InfoGlobali.MeseCorrente;
            // Nullable .Value throws when InfoGlobali has no current company, so the page can only
            // be opened with one selected.
            IdAziendaCorrente = InfoGlobali.IdAziendaCorrente.Value;
            EsciCommand = new DelegateCommand(o => ChiudiFondoEst(), o => true);
            FileCommand = new DelegateCommand(o => CreaFileEst(), o => true);
        }

        private void ChiudiFondoEst()
        {
            InfoGlobali.ChiudiPagina("FondoEst");
        }

        private void CreaFileEst()
        {
            int? idazienda = IdAziendaCorrente;
            AnagraficaDipendenti outfile = new AnagraficaDipendenti();
            outfile.PeriodoContribuzione = periodocontribuzione(AnnoCorrente, MeseCorrente);
            outfile.Produttore = "ZENRELOR Informatica S.r.l.";
            // Yes keeps the current company. No passes null, so GetDati takes every company.
            // Cancel stops before any query.
            var res = MessageBox.Show("Singola ditta?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNoCancel);
            if (res == MessageBoxResult.Cancel) return;
            if (res == MessageBoxResult.No) idazienda = null;
            outfile.Azienda = provider.GetDati(MeseCorrente, AnnoCorrente, idazienda);
            // An empty array means no pay slip in the month had a contract with a fund type, so no
            // file is written.
            if (outfile.Azienda.Length > 0)
            {
                XmlSerializer os = new XmlSerializer(outfile.GetType());
                SaveFileDialog ofd = new SaveFileDialog();
                ofd.FileName = "est.xml";
                ofd.Filter = "xml|*.xml";
                // The file is written only when the user confirms the dialog. The stream is closed
                // explicitly after serializing.
                if ((bool)ofd.ShowDialog())
                {
                    StreamWriter stream = new StreamWriter(ofd.FileName);
                    os.Serialize(stream, outfile);
                    stream.Close();
                }
            }
            else
                MessageBox.Show("Nessun versamento per il periodo richiesto", InfoGlobali.TitoloMessaggio);
        }

        private string periodocontribuzione(int AnnoCorrente, int MeseCorrente)
        {

            // The year's last two digits are followed by the month as a letter, since 64 plus the
            // month gives 'A' for 1 through 'L' for 12. A year ending in 25 with month 3 gives
            // "25C".
            return $"{AnnoCorrente.ToString("0000").Substring(2, 2)}{((char)(MeseCorrente + 64)).ToString()}";
        }
    }
}
