/*
 * Stores a record with its own Id, an owning IdRisorse, short text codes and a set of optional
 * numeric and date values, each setter calling OnPropertyChanged with its property name. Unlike
 * Reparti, Risorse and Tipipuntiaddebito it does not implement IDataErrorInfo, so it reports no
 * required-field messages of its own. Its type is kept only as the nullable IdTipiPuntiAddebito,
 * whereas PuntiAddebitoMultipli holds a whole Tipipuntiaddebito object.
 */
using System;
using Libreria;

namespace Risorse.Model
{
    public class Puntiaddebito : ZENRELORModel
    {
        private int id;
        private int idrisorse;
        private string codice;
        private string descrizione;
        private Nullable<Int32> numeroposti;
        private string percorsoicona;
        private string tipo;
        /// <summary>
        /// Held as a nullable whole number, not a Decimal as ImportoCoperto is in Risorse; null
        /// means no value was set.
        /// </summary>
        private Nullable<Int32> prezzovendita;
        /// <summary>
        /// Horizontal and vertical positions are independent nullable Int16 values; nothing here
        /// requires both to be set together or keeps them in any range beyond Int16.
        /// </summary>
        private Nullable<Int16> posizioneorizzontale;
        private Nullable<Int16> posizioneverticale;
        private string orientamento;
        private Nullable<Int32> idtipipuntiaddebito;
        private Nullable<Int16> riferimentoprezzo;
        private Nullable<DateTime> datafineutilizzo;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public int IdRisorse
        {
            get { return idrisorse; }
            set { idrisorse = value; OnPropertyChanged("IdRisorse"); }
        }

        [LunghezzaMax(20)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        [CifreIntere(2)]
        public Nullable<Int32> NumeroPosti
        {
            get { return numeroposti; }
            set { numeroposti = value; OnPropertyChanged("NumeroPosti"); }
        }

        [LunghezzaMax(255)]
        public string PercorsoIcona
        {
            get { return percorsoicona; }
            set { percorsoicona = value; OnPropertyChanged("PercorsoIcona"); }
        }

        /// <summary>
        /// The LunghezzaMax(1) attribute is metadata only; the setter stores a longer string
        /// unchanged.
        /// </summary>
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set { tipo = value; OnPropertyChanged("Tipo"); }
        }
        public Nullable<Int32> PrezzoVendita
        {
            get { return prezzovendita; }
            set { prezzovendita = value; OnPropertyChanged("PrezzoVendita"); }
        }
        public Nullable<Int16> PosizioneOrizzontale
        {
            get { return posizioneorizzontale; }
            set { posizioneorizzontale = value; OnPropertyChanged("PosizioneOrizzontale"); }
        }
        public Nullable<Int16> PosizioneVerticale
        {
            get { return posizioneverticale; }
            set { posizioneverticale = value; OnPropertyChanged("PosizioneVerticale"); }
        }

        [LunghezzaMax(1)]
        public string Orientamento
        {
            get { return orientamento; }
            set { orientamento = value; OnPropertyChanged("Orientamento"); }
        }
        public Nullable<Int32> IdTipiPuntiAddebito
        {
            get { return idtipipuntiaddebito; }
            set { idtipipuntiaddebito = value; OnPropertyChanged("IdTipiPuntiAddebito"); }
        }
        public Nullable<Int16> RiferimentoPrezzo
        {
            get { return riferimentoprezzo; }
            set { riferimentoprezzo = value; OnPropertyChanged("RiferimentoPrezzo"); }
        }
        /// <summary>
        /// Null is allowed and is the starting value, since nothing in this class sets it.
        /// </summary>
        public Nullable<DateTime> DataFineUtilizzo
        {
            get { return datafineutilizzo; }
            set { datafineutilizzo = value; OnPropertyChanged("DataFineUtilizzo"); }
        }

    }
}
