/*
 * Defines two observable data classes derived from ZENRELORModel. Enpalstestata holds one Id and
 * Anno with a daily minimum, a solidarity cap, eight numbered Scaglione/Massimale pairs and a
 * collection of Enpalscontributi rows, and each row holds a Qualifica with three numbered
 * Azienda/Dipendente contribution pairs. Every property setter stores the value in its private
 * field first and then calls OnPropertyChanged with the property's own name. The setters check
 * nothing, not even whether the value changed, so assigning the same value again still raises a
 * notification. The attribute numbers on the properties are metadata only: no setter here reads or
 * enforces them.
 */
using Libreria;

namespace CalcoloCedolini.Model
{
    public class Enpalstestata : ZENRELORModel
    {
        /// <summary>
        /// Both ints default to 0 until set, and nothing in this class ties Anno to the Anno of the
        /// rows held in Contributi.
        /// </summary>
        private int id, anno;
        /// <summary>
        /// Thresholds and caps live in numbered pairs: ScaglioneN goes with MassimaleN, and each
        /// keeps bridator own backing field.
        /// </summary>
        private decimal minimalegiornaliero, massimalesolidarieta,
                      scaglione1, massimale1, scaglione2, massimale2, scaglione3,
                      massimale3, scaglione4, massimale4, scaglione5, massimale5,
                      scaglione6, massimale6, scaglione7, massimale7, scaglione8, massimale8;
#region Campi
        /// <summary>
        /// The setter assigns before it notifies; a handler that reads Id or Anno back through the
        /// getter therefore sees the new value, which would not hold if the two steps were swapped.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged(nameof(Anno)); } }
        /// <summary>
        /// Its attribute pair (2, 2) is narrower than the (6, 2) carried by MassimaleSolidarieta
        /// and by seven of the eight ScaglioneN properties.
        /// </summary>
        [CifreIntere(2),CifreDecimali(2)]
        public decimal MinimaleGiornaliero { get { return minimalegiornaliero; } set { minimalegiornaliero = value; OnPropertyChanged(nameof(MinimaleGiornaliero)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal MassimaleSolidarieta { get { return massimalesolidarieta; } set { massimalesolidarieta = value; OnPropertyChanged(nameof(MassimaleSolidarieta)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione1 { get { return scaglione1; } set { scaglione1 = value; OnPropertyChanged(nameof(Scaglione1)); } }
        /// <summary>
        /// Within each numbered pair the Massimale side carries CifreIntere(4) while its Scaglione
        /// side carries CifreIntere(6).
        /// </summary>
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale1 { get { return massimale1; } set { massimale1 = value; OnPropertyChanged(nameof(Massimale1)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione2 { get { return scaglione2; } set { scaglione2 = value; OnPropertyChanged(nameof(Scaglione2)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale2 { get { return massimale2; } set { massimale2 = value; OnPropertyChanged(nameof(Massimale2)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione3 { get { return scaglione3; } set { scaglione3 = value; OnPropertyChanged(nameof(Scaglione3)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale3 { get { return massimale3; } set { massimale3 = value; OnPropertyChanged(nameof(Massimale3)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione4 { get { return scaglione4; } set { scaglione4 = value; OnPropertyChanged(nameof(Scaglione4)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale4 { get { return massimale4; } set { massimale4 = value; OnPropertyChanged(nameof(Massimale4)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione5 { get { return scaglione5; } set { scaglione5 = value; OnPropertyChanged(nameof(Scaglione5)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale5 { get { return massimale5; } set { massimale5 = value; OnPropertyChanged(nameof(Massimale5)); } }
        /// <summary>
        /// Scaglione6 is the only threshold with CifreDecimali(4); the other seven ScaglioneN use
        /// CifreDecimali(2).
        /// </summary>
        [CifreIntere(6), CifreDecimali(4)]
        public decimal Scaglione6 { get { return scaglione6; } set { scaglione6 = value; OnPropertyChanged(nameof(Scaglione6)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale6 { get { return massimale6; } set { massimale6 = value; OnPropertyChanged(nameof(Massimale6)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione7 { get { return scaglione7; } set { scaglione7 = value; OnPropertyChanged(nameof(Scaglione7)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale7 { get { return massimale7; } set { massimale7 = value; OnPropertyChanged(nameof(Massimale7)); } }
        [CifreIntere(6), CifreDecimali(2)]
        public decimal Scaglione8 { get { return scaglione8; } set { scaglione8 = value; OnPropertyChanged(nameof(Scaglione8)); } }
        [CifreIntere(4), CifreDecimali(2)]
        public decimal Massimale8 { get { return massimale8; } set { massimale8 = value; OnPropertyChanged(nameof(Massimale8)); } }

        /// <summary>
        /// This auto-property has no backing field and no OnPropertyChanged call, so it stays null
        /// until a caller assigns a collection, and swapping in a new collection raises no
        /// notification; only changes inside the collection are observable.
        /// </summary>
        public System.Collections.ObjectModel.ObservableCollection<Enpalscontributi> Contributi { get; set; }
#endregion Campi
    }

    /// <summary>
    /// A single contribution row, using the same assign-then-notify setters as Enpalstestata.
    /// </summary>
    public class Enpalscontributi : ZENRELORModel
    {
        private int id, anno;
        /// <summary>
        /// qualifica is the only reference-typed field here, so it starts null; the setter accepts
        /// null or a string of any length regardless of LunghezzaMax(2).
        /// </summary>
        private string qualifica;
        private decimal contributoazienda1, contributodipendente1, contributoazienda2, contributodipendente2,
            contributoazienda3, contributodipendente3;

#region Campi
        public int Id { get { return id; } set { id = value; OnPropertyChanged(nameof(Id)); } }
        public int Anno { get { return anno; } set { anno = value; OnPropertyChanged(nameof(Anno)); } }
        [LunghezzaMax(2)]
        public string Qualifica { get { return qualifica; } set { qualifica = value; OnPropertyChanged(nameof(Qualifica)); } }
        /// <summary>
        /// All six contribution properties share the attribute pair (2, 2), and each numbered
        /// Azienda/Dipendente pair keeps two separate fields that can change independently.
        /// </summary>
        [CifreIntere(2),CifreDecimali(2)]
        public decimal ContributoAzienda1 { get { return contributoazienda1; } set { contributoazienda1 = value; OnPropertyChanged(nameof(ContributoAzienda1)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal ContributoDipendente1 { get { return contributodipendente1; } set { contributodipendente1 = value; OnPropertyChanged(nameof(ContributoDipendente1)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal ContributoAzienda2 { get { return contributoazienda2; } set { contributoazienda2 = value; OnPropertyChanged(nameof(ContributoAzienda2)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal ContributoDipendente2 { get { return contributodipendente2; } set { contributodipendente2 = value; OnPropertyChanged(nameof(ContributoDipendente2)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal ContributoAzienda3 { get { return contributoazienda3; } set { contributoazienda3 = value; OnPropertyChanged(nameof(ContributoAzienda3)); } }
        [CifreIntere(2), CifreDecimali(2)]
        public decimal ContributoDipendente3 { get { return contributodipendente3; } set { contributodipendente3 = value; OnPropertyChanged(nameof(ContributoDipendente3)); } }
#endregion Campi
    }
}
