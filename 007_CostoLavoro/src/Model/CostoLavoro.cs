/*
 * Holds bindable selection state: company, activity, employee, current year and month, contract,
 * level, qualification and province, plus several boolean switches and an optional Irap amount.
 * Each of the nine backed properties stores the new value first and then raises OnPropertyChanged
 * with its own name, so listeners read the updated value. The switches and Irap are
 * auto-properties and raise no notification.
 */
using LibreriaPaghe;
using GestioneAnagrafica.Class;
using General.Model;
using General.View;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DBFunction;
using Libreria.GestioneTabelle;
using Libreria.Tabelle;
using Libreria.Variabili;
using Libreria.Views;
using Main;
using Main.Class;
using Main.Reports;
using Main.Tables;
using System.Windows;
using LayoutConfiguration = LibreriaPaghe.LayoutConfiguration;

namespace CostoLavoro.Model
{
    /// <summary>
    /// No constructor sets anything, so every reference property starts null, the year and month
    /// start at zero, and the switches start false until a caller assigns them.
    /// </summary>
    public class CostoLavoro : ZENRELORModel
    {
        private Aziende azienda;
        private Aziendeattivita attivita;
        private Dipendenti dipendente;
        private int annocorrente;
        private int mesecorrente;
        private Contratti contratto;

        private Libreria.GestioneTabelle.Tabelle livello;
        private Qualifiche qualifica;
        private GestioneAnagrafica.Model.Province provincia;
        /// <summary>
        /// The string passed to OnPropertyChanged must match the property name exactly; if a rename
        /// misses the literal, listeners bound to the property are never told of changes.
        /// </summary>
        public Aziende Azienda
        {
            get { return azienda; }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }
        public Aziendeattivita Attivita
        {
            get { return attivita; }
            set
            {
                attivita = value;
                OnPropertyChanged("Attivita");
            }
        }
        public Dipendenti Dipendente
        {
            get { return dipendente; }
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        /// <summary>
        /// No range check is applied: any int is stored as given, so a month of 13 or a year of 0
        /// is kept unchanged.
        /// </summary>
        public int AnnoCorrente
        {
            get { return annocorrente; }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        public Contratti Contratto
        {
            get { return contratto; }
            set
            {
                contratto = value;
                OnPropertyChanged("Contratto");
            }
        }
        public Libreria.GestioneTabelle.Tabelle Livello
        {
            get { return livello; }
            set
            {
                livello = value;
                OnPropertyChanged("Livello");
            }
        }
        public Qualifiche Qualifica
        {
            get { return qualifica; }
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }
        public GestioneAnagrafica.Model.Province Provincia
        {
            get { return provincia; }
            set
            {
                provincia = value;
                OnPropertyChanged("Provincia");
            }
        }
        /// <summary>
        /// Setting these flags raises no change notification of their own, so a view bound to them
        /// does not learn of an assignment made in code.
        /// </summary>
        public bool swDecontribuzioneSUD { get; set; }
        public bool swFIS1 { get; set; }
        public bool swFIS5 { get; set; }
        public bool swFIS15 { get; set; }
        /// <summary>
        /// Starts null, which stays distinct from an explicit zero amount.
        /// </summary>
        public decimal? Irap { get; set; }
        public bool swEdilizia { get; set; }
    }
}
