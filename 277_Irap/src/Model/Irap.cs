/*
 * Holds the selection parameters for a computation or printout: company, month ranges, start and
 * end year and month, print type, and several switches. Every property is backed by a private
 * field, and its setter calls the base class's OnPropertyChanged, so WPF controls bound to it
 * refresh when a value is assigned. The class has no logic of its own, and the code that reads it
 * decides how the ranges and switches are applied.
 */
using System.Windows;
using System.Windows.Controls;
using Microsoft.EntityFrameworkCore;
using Libreria.GestioneTabelle;
using Libreria;

namespace Irap.Model
{
    public class Irap : ZENRELORModel
    {
        /// <summary>
        /// The string passed to OnPropertyChanged is what bound controls match on, so it has to
        /// equal the property name for that binding to update.
        /// </summary>
        public Aziende Azienda
        {
            get { return azienda; }
            set { azienda = value; OnPropertyChanged ("Azienda"); }
        }
        /// <summary>
        /// Nothing here checks that DalMese is not greater than AlMese or that a month lies in 1 to
        /// 12, and an unset month stays 0.
        /// </summary>
        public int DalMese
        {
            get { return dalmese; }
            set { dalmese = value; OnPropertyChanged("DalMese"); }
        }
        public int AlMese
        {
            get { return almese; }
            set { almese = value; OnPropertyChanged("AlMese"); }
        }
        public int AnnoInizio
        {
            get { return annoinizio; }
            set { annoinizio = value; OnPropertyChanged("AnnoInizio"); }
        }
        public int MeseInizio
        {
            get { return meseinizio; }
            set { meseinizio = value; OnPropertyChanged("MeseInizio"); }
        }
        public int AnnoFine
        {
            get { return annofine; }
            set { annofine = value; OnPropertyChanged("AnnoFine"); }
        }
        public int MeseFine
        {
            get { return mesefine; }
            set { mesefine = value; OnPropertyChanged("MeseFine"); }
        }
        public Tabelle TipoStampa
        {
            get { return tipostampa; }
            set { tipostampa = value; OnPropertyChanged("OrdineStampa"); }
        }
        public bool swEsclusioneDeduzioniNette
        {
            get { return swesclusionededuzioninette; }
            set { swesclusionededuzioninette = value; OnPropertyChanged("swEsclusioneDeduzioniNette"); }
        }
        /// <summary>
        /// Unlike the bool switches, this holds a WPF Visibility, so a control can bind to it
        /// directly. It starts as Hidden, which still reserves layout space, not Collapsed.
        /// </summary>
        public Visibility swFlagVisibile
        {
            get { return swflagvisibile; }
            set { swflagvisibile = value; OnPropertyChanged("swFlagVisibile"); }
        }
        public bool swRiduzioneEdili
        {
            get { return swriduzioneedili; }
            set { swriduzioneedili = value; OnPropertyChanged("swRiduzioneEdili"); }
        }
        public bool swEscludiMaggiorazioni
        {
            get { return swescludimaggiorazioni; }
            set { swescludimaggiorazioni = value; OnPropertyChanged("swEscludiMaggiorazioni"); }
        }
        public bool swEscludiDeduzione1850
        {
            get { return swescludideduzione1850; }
            set { swescludideduzione1850 = value; OnPropertyChanged("swEscludiDeduzione1850"); }
        }

        /// <summary>
        /// Assigning these backing fields directly bypasses the change notification raised by the
        /// property setters.
        /// </summary>
        private Aziende azienda;
        private int dalmese;
        private int almese;
        private int annoinizio;
        private int meseinizio;
        private int annofine;
        private int mesefine;
        private Tabelle tipostampa;
        private bool swesclusionededuzioninette;
        private Visibility swflagvisibile = Visibility.Hidden;
        private bool swriduzioneedili;
        private bool swescludimaggiorazioni;
        private bool swescludideduzione1850;
    }
}
