/*
 * Holds the choices for one TFR summary print: the company, the reference month and year, the
 * print type, an optional employee and the sort order. Each setter stores the value and then
 * raises OnPropertyChanged, so anything bound to these properties sees the change.
 */
using Controlli.Command;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;


namespace RiepilogoTFR.Model
{
    public class GestioneRiepilogoTFR : ZENRELORModel
    {
        private Aziende azienda;
        /// <summary>
        /// Azienda corrente
        /// </summary>
        public Aziende Azienda { get { return azienda; } set { azienda = value; OnPropertyChanged("Azienda"); } }

        private int mesecorrente;
        /// <summary>
        /// Mese corrente
        /// </summary>
        public int MeseCorrente { get { return mesecorrente; } set { mesecorrente = value; OnPropertyChanged("MeseCorrente"); } }

        private int annocorrente;
        /// <summary>
        /// Anno corrente
        /// </summary>
        public int AnnoCorrente { get { return annocorrente; } set { annocorrente = value; OnPropertyChanged("AnnoCorrente"); } }

        /// <summary>
        /// Its Codice picks the report branch when printing. Codes starting with "P" keep
        /// Dipendente, and every other code clears it before the provider is called.
        /// </summary>
        private Tabelle tipostampa;
        /// <summary>
        /// Tabelle associato al tipo di stampa
        /// </summary>
        public Tabelle TipoStampa { get { return tipostampa; } set { tipostampa = value; OnPropertyChanged("TipoStampa"); } }

        private Dipendenti dipendente;
        /// <summary>
        /// Dipendente associato
        /// </summary>
        public Dipendenti Dipendente { get { return dipendente; } set { dipendente = value; OnPropertyChanged("Dipendente"); } }
        

        private Tabelle ordinestampa;
        /// <summary>
        /// Ordine di stampa
        /// </summary>
        public Tabelle OrdineStampa { get { return ordinestampa; } set { ordinestampa = value; OnPropertyChanged("OrdineStampa"); } }
    }
}
