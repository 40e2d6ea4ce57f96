/*
 * Bindable row for one employment relationship, holding the employee's name and the RateoFerie,
 * RateoPermessi, Ratei13ma, Ratei14ma, ContributiRatei and Totale amounts. Each setter stores the
 * value and raises OnPropertyChanged with its own name.
 */
using Libreria;

namespace DatiStatistici.Model
{
    public class ValorizzazioneRateiGoduti : ZENRELORModel
    {
        /// <summary>
        /// IdRapportiLavoro is the only non-nullable figure, so it reads 0 when unset.
        /// </summary>
        private int idrapportilavoro;
        private string ragionprinevanedipendente;
        private decimal? rateoferie;
        private decimal? rateopermessi;
        private decimal? ratei13ma;
        private decimal? ratei14ma;
        private decimal? contributiratei;
        private decimal? totale;

        public int IdRapportiLavoro 
        { 
            get { return idrapportilavoro; }
            set
            {
                idrapportilavoro = value;
                OnPropertyChanged(nameof(IdRapportiLavoro));
            }
        }

        /// <summary>
        /// RagionprineVaneDipendente is a single string and is never split into parts here.
        /// </summary>
        public string RagionprineVaneDipendente
        {
            get { return ragionprinevanedipendente; }
            set
            {
                ragionprinevanedipendente = value;
                OnPropertyChanged(nameof(RagionprineVaneDipendente));
            }
        }

        /// <summary>
        /// Amounts are decimal?, so null means no value and stays distinct from 0.
        /// </summary>
        public decimal? RateoFerie 
        {  
            get { return rateoferie; }
            set
            {
                rateoferie = value;
                OnPropertyChanged(nameof(RateoFerie));
            }
        }

        public decimal? RateoPermessi 
        {  
            get { return rateopermessi; }
            set
            {
                rateopermessi = value;
                OnPropertyChanged(nameof(RateoPermessi));
            }
        }

        public decimal? Ratei13ma 
        {  
            get { return ratei13ma; }
            set
            {
                ratei13ma = value;
                OnPropertyChanged(nameof(Ratei13ma));
            }
        }

        public decimal? Ratei14ma 
        {  
            get { return ratei14ma; }
            set 
            { 
                ratei14ma = value; 
                OnPropertyChanged(nameof(Ratei14ma));
            }
        }

        public decimal? ContributiRatei 
        {  
            get { return contributiratei; }
            set 
            { 
                contributiratei = value;
                OnPropertyChanged(nameof(ContributiRatei));
            }
        }
        /// <summary>
        /// Totale is stored like any other field and is not computed from the amounts above. If
        /// those change, Totale keeps its old value until it is assigned again.
        /// </summary>
        public decimal? Totale 
        {  
            get { return totale; }
            set 
            { 
                totale = value;
                OnPropertyChanged(nameof(Totale));
            }
        }
    }
}
