/*
 * Bindable record of one allowance range on a work relationship; each setter stores the value and
 * then raises OnPropertyChanged with the property's name, so a bound view sees every change.
 */
using Libreria;

namespace AcquisizioneANF.Model
{
    /// <summary>
    /// OnPropertyChanged comes from the ZENRELORModel base class.
    /// </summary>
    public class Rapportilavoroanf : ZENRELORModel
    {
        private int id;
        public int Id { get => id; set { id = value; OnPropertyChanged(nameof(Id)); } }

        private int? idrapportolavoro;
        public int? IdRapportoLavoro { get => idrapportolavoro; set { idrapportolavoro = value; OnPropertyChanged(nameof(IdRapportoLavoro)); } }

        private string? codicefiscalerichiedente;
        [LunghezzaMax(16)]
        public string? CodiceFiscaleRichiedente { get => codicefiscalerichiedente; set { codicefiscalerichiedente = value; OnPropertyChanged(nameof(CodiceFiscaleRichiedente)); } }

        private int meseinizio;
        public int MeseInizio { get => meseinizio; set { meseinizio = value; OnPropertyChanged(nameof(MeseInizio)); } }

        private int mesefine;
        public int MeseFine { get => mesefine; set { mesefine = value; OnPropertyChanged(nameof(MeseFine)); } }

        private decimal importo;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal Importo { get => importo; set { importo = value; OnPropertyChanged(nameof(Importo)); } }

        /// <summary>
        /// The foreign keys are nullable, so a row can exist without a relationship, position or
        /// person set.
        /// </summary>
        private int? idaziendaente;
        public int? IdAziendaEnte { get => idaziendaente; set { idaziendaente = value; OnPropertyChanged(nameof(IdAziendaEnte)); } }
        
        private int? idanagrafica;
        public int? IdAnagrafica { get => idanagrafica; set { idanagrafica = value; OnPropertyChanged(nameof(IdAnagrafica)); } }
        public Rapportilavoroanf()
        {

        }
    }
}
