/*
 * Carries the data for one printed row of a tax payment as properties that store a field and then
 * call OnPropertyChanged with the property's own name. DatoStampa adds a read-only Residuo
 * computed from the nullable amounts. DettaglioStampa extends it with a tax id and one described
 * offset amount, so a detail row also carries every column of the main row.
 */
using Libreria;

namespace Tributi.Model
{
    public class DatoStampa : ZENRELORModel
    {
        private string ragionprinevane;

        public string RagionprineVane { get => ragionprinevane; set { ragionprinevane = value; OnPropertyChanged("RagionprineVane"); } }

        private string tipo;

        public string Tipo { get => tipo; set { tipo = value; OnPropertyChanged("Tipo"); } }

        private string tributo;

        public string Tributo { get => tributo; set { tributo = value; OnPropertyChanged("Tributo"); } }

        private int mese;

        public int Mese { get => mese; set { mese = value; OnPropertyChanged("Mese"); } }

        private int anno;

        public int Anno { get => anno; set { anno = value; OnPropertyChanged("Anno"); } }

        private string periododa;

        public string PeriodoDa { get => periododa; set { periododa = value; OnPropertyChanged("PeriodoDa"); } }

        private string periodoa;

        public string PeriodoA { get => periodoa; set { periodoa = value; OnPropertyChanged("PeriodoA"); } }

        private decimal? importo;

        public decimal? Importo { get => importo; set { importo = value; OnPropertyChanged("Importo"); } }

        private decimal? utilizzato;

        public decimal? Utilizzato { get => utilizzato; set { utilizzato = value; OnPropertyChanged("Utilizzato"); } }

        private decimal? versato;

        public decimal? Versato { get => versato; set { versato = value; OnPropertyChanged("Versato"); } }

        private string tipoimporto;

        public string TipoImporto { get => tipoimporto; set { tipoimporto = value; OnPropertyChanged("TipoImporto"); } }

        private string matricola;

        public string Matricola { get => matricola; set { matricola = value; OnPropertyChanged("Matricola"); } }

        private decimal? altroutilizzo;

        public decimal? AltroUtilizzo { get => altroutilizzo; set { altroutilizzo = value; OnPropertyChanged("AltroUtilizzo"); } }

        private decimal residuo;

        /// <summary>
        /// Residuo passes each nullable input through FunzioniNumeriche.ToDecimal and subtracts
        /// Utilizzato and AltroUtilizzo from Importo; for example 1000 − 300 − 200 gives 500. It
        /// has no setter, and the setters of its three inputs raise no notification for Residuo.
        /// </summary>
        public decimal Residuo { get => FunzioniNumeriche.ToDecimal(importo) - FunzioniNumeriche.ToDecimal(utilizzato) - FunzioniNumeriche.ToDecimal(altroutilizzo); }


    }



    /// <summary>
    /// Each detail row inherits every DatoStampa column and adds IdTributo with one
    /// DescrizioneUtilizzo and its non-nullable ImportoUtilizzo.
    /// </summary>
    public class DettaglioStampa : DatoStampa
    {
        private int idtributo;

        public int IdTributo { get => idtributo; set { idtributo = value; OnPropertyChanged("IdTributo"); } }

        private string descrizioneutilizzo;

        public string DescrizioneUtilizzo { get => descrizioneutilizzo; set { descrizioneutilizzo = value; OnPropertyChanged("DescrizioneUtilizzo"); } }

        private decimal importoutilizzo;

        public decimal ImportoUtilizzo { get => importoutilizzo; set { importoutilizzo = value; OnPropertyChanged("ImportoUtilizzo"); } }

    }
}
