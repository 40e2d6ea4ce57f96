/*
 * Bindable row of statistical figures: a qualification id and description, sex, hiring type,
 * number of employees, worked and paid days, and hour, day and amount totals. Each setter stores
 * the value and raises OnPropertyChanged with its own name. No value is computed or checked here,
 * so every figure is exactly what the code filling the row assigns.
 */
using Libreria;

namespace DatiStatistici.Model
{
    public class DatiStatisticiStampa : ZENRELORModel
    {
        private int idqualifica;
        private string sesso;
        private string descrizionequalifica;
        private string tipoassunzione;
        /// <summary>
        /// The headcount and the two day totals are plain ints, so a row without them reads 0. The
        /// hour, day-off and amount figures below are nullable: null means no value and stays
        /// distinct from 0.
        /// </summary>
        private int numerodipendenti;
        private int giornilavorati;
        private int giorniretribuiti;
        private decimal? orelavorate;
        private decimal? orestraordinarie;
        private decimal? orecig;
        private decimal? oreferie;
        private decimal? orepermessi;
        private int? giorniferie;
        private int? giornipermessi;
        private decimal? competenzelorde;
        private decimal? imponibilprinevane;

        /// <summary>
        /// IdQualifica is a plain int; nothing here links it to DescrizioneQualifica or checks that
        /// the two agree.
        /// </summary>
        public int IdQualifica 
        { 
            get { return idqualifica; }
            set 
            { 
                idqualifica = value; 
                OnPropertyChanged(nameof(IdQualifica));
            }
        }

        /// <summary>
        /// Sesso is free text, and no set of allowed values is enforced here.
        /// </summary>
        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged(nameof(Sesso));
            }
        }

        public string DescrizioneQualifica 
        { 
            get { return descrizionequalifica; }
            set
            {
                descrizionequalifica = value;
                OnPropertyChanged(nameof(DescrizioneQualifica));
            }
        }

        /// <summary>
        /// TipoAssunzione is also free text, so grouping or filtering by it depends on the exact
        /// strings assigned.
        /// </summary>
        public string TipoAssunzione 
        {  
            get { return tipoassunzione; }
            set 
            {    tipoassunzione = value; 
                OnPropertyChanged(nameof(TipoAssunzione));
            }
        }
        public int NumeroDipendenti 
        {  
            get { return numerodipendenti; }
            set 
            { numerodipendenti = value;
                OnPropertyChanged(nameof(NumeroDipendenti));
            }
        }

        public int GiorniLavorati 
        { 
            get { return giornilavorati; }
            set 
            { 
                giornilavorati = value; 
                OnPropertyChanged(nameof(GiorniLavorati));
            }
        }

        public int GiorniRetribuiti 
        { 
            get { return giorniretribuiti; }
            set 
            { 
                giorniretribuiti = value; 
                OnPropertyChanged(nameof(GiorniRetribuiti));
            }
        }

        /// <summary>
        /// Hour totals are decimal?, so fractional hours keep their precision; for example, 7.5
        /// stays 7.5 rather than being rounded.
        /// </summary>
        public decimal? OreLavorate 
        {  
            get { return orelavorate; }
            set { orelavorate = value;
                OnPropertyChanged(nameof(OreLavorate));
            }
        }

        public decimal? OreStraordinarie 
        {  
            get { return orestraordinarie; }
            set 
            {
                orestraordinarie = value;
                OnPropertyChanged(nameof(OreStraordinarie));
            }
        }

        public decimal? OreCig 
        { 
            get { return orecig; }
            set  
            {
                orecig = value;
                OnPropertyChanged(nameof(OreCig));
            }
        }

        public decimal? OreFerie 
        {  
            get { return oreferie; }
            set
            {
                oreferie = value;
                OnPropertyChanged(nameof(OreFerie));
            }
        }

        public decimal? OrePermessi 
        {  
            get { return orepermessi; }
            set 
            { orepermessi = value;
                OnPropertyChanged(nameof(OrePermessi));
            }
        }
        /// <summary>
        /// GiorniFerie and GiorniPermessi are whole days as int?, kept alongside the decimal? hour
        /// totals OreFerie and OrePermessi. The class keeps both and never converts one into the
        /// other.
        /// </summary>
        public int? GiorniFerie 
        {  
            get { return giorniferie; }
            set
            {
                giorniferie = value;
                OnPropertyChanged(nameof(GiorniFerie));
            }

        }
        public int? GiorniPermessi 
        {  
            get { return giornipermessi; }
            set 
            { 
                giornipermessi = value;
                OnPropertyChanged(nameof(GiorniPermessi));
            }
        }

        /// <summary>
        /// Amounts use decimal?, so currency values avoid binary rounding and null marks an amount
        /// that was never set.
        /// </summary>
        public decimal? CompetenzeLorde 
        {  
            get { return competenzelorde; }
            set 
            {
                competenzelorde = value;
                OnPropertyChanged(nameof(CompetenzeLorde));
            }
        }
        public decimal? ImponibilprineVane 
        {  
            get { return imponibilprinevane; }
            set
            {
                imponibilprinevane = value;
                OnPropertyChanged(nameof(ImponibilprineVane));
            }
        }

    }
}
