/*
 * Carries the print settings of the tabulation screen: the list type, a cutoff date, the sort
 * switch and fourteen column headings, Campo01 to Campo14. Setting TipoElenco or running
 * CambiaTipoCommand raises CambiaTipoElenco, whose handler reloads the headings for the chosen
 * type. The headings are read and written by reflection through the names "Campo01" to "Campo14",
 * so those property names have to stay as they are.
 */
using Controlli.Command;
using Libreria;
using Libreria.GestioneTabelle;
using System;

namespace Tabulato.Model
{
    public class Tabulato : ZENRELORModel
    {
        private Tabelle tipoelenco;
        public Tabelle TipoElenco
        {
            get { return tipoelenco; }
            // CambiaTipo runs before OnPropertyChanged, so the subscribed handler has already
            // loaded the headings by the time listeners hear of the new TipoElenco.
            set {
                tipoelenco = value;
                CambiaTipo();
                OnPropertyChanged("TipoElenco");
            }
        }

        /// <summary>
        /// Null turns off the date filter in printing; otherwise rows whose end or dismissal date
        /// falls before this date are left out.
        /// </summary>
        public DateTime? AllaData { get; set; }

        /// <summary>
        /// False sorts by Codice or Progressivo; true sorts by RagionprineVane or Nome.
        /// </summary>
        public bool swStampaAlfabetica { get; set; }

        private string campo01;
        public string Campo01
        {
            get { return campo01; }
            set { campo01 = value; 
                OnPropertyChanged("Campo01"); }
        }

        private string campo02;
        public string Campo02
        {
            get { return campo02; }
            set { campo02 = value; 
                OnPropertyChanged("Campo02"); }
        }

        private string campo03;
        public string Campo03
        {
            get { return campo03; }
            set { campo03 = value;
                OnPropertyChanged("Campo03"); }
        }

        private string campo04;
        public string Campo04
        {
            get { return campo04; }
            set { campo04 = value; 
                OnPropertyChanged("Campo04"); }
        }

        private string campo05;
        public string Campo05
        {
            get { return campo05; }
            set { campo05 = value;
                OnPropertyChanged("Campo05"); }
        }
        private string campo06;
        public string Campo06
        {
            get { return campo06; }
            set { campo06 = value; 
                OnPropertyChanged("Campo06"); }
        }

        private string campo07;
        public string Campo07
        {
            get { return campo07; }
            set { campo07 = value;
                OnPropertyChanged("Campo07"); }
        }

        private string campo08;
        public string Campo08
        {
            get { return campo08; }
            set { campo08 = value; 
                OnPropertyChanged("Campo08"); }
        }

        private string campo09;
        public string Campo09
        {
            get { return campo09; }
            set { campo09 = value; 
                OnPropertyChanged("Campo09"); }
        }

        private string campo10;
        public string Campo10
        {
            get { return campo10; }
            set { campo10 = value; 
                OnPropertyChanged("Campo10"); }
        }

        private string campo11;
        public string Campo11
        {
            get { return campo11; }
            set { campo11 = value;
                    OnPropertyChanged("Campo11"); }
        }

        private string campo12;
        public string Campo12
        {
            get { return campo12; }
            set { campo12 = value; 
                OnPropertyChanged("Campo12"); }
        }

        private string campo13;
        public string Campo13
        {
            get { return campo13; }
            set { campo13 = value; 
                OnPropertyChanged("Campo13"); }
        }

        private string campo14;
        public string Campo14
        {
            get { return campo14; }
            set { campo14 = value; 
                OnPropertyChanged("Campo14"); }
        }

        /// <summary>
        /// Raised only through CambiaTipo; the subscriber in TabulatoVVM reloads Campo01 to Campo14
        /// from stored values, which overwrites any unsaved edits.
        /// </summary>
        public event EventHandler CambiaTipoElenco;

        public DelegateCommand CambiaTipoCommand { get; private set; }

        public Tabulato() : base()
        {
            // Always executable; it re-raises CambiaTipoElenco without changing TipoElenco, so the
            // headings of the current type are reloaded.
            CambiaTipoCommand = new DelegateCommand(o => CambiaTipo(), o => true);
        }

        private void CambiaTipo()
        {
            // Invoked directly, so a handler must be attached before TipoElenco is set or the
            // command runs; with none attached, this call throws NullReferenceException.
            CambiaTipoElenco.Invoke(this, EventArgs.Empty);
        }
    }
}
