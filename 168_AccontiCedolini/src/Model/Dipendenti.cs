/*
 * Holds one employee entry for the payroll-advance screens: an employment id, a hire sequence
 * number, a name, the linked employment record and the personal record. Each setter stores the
 * value and then calls the base class's OnPropertyChanged with the property's name, so bound views
 * refresh.
 */
using GestioneAnagrafica.Model;
using Libreria;

namespace AccontiCedolini.Model
{
    public class Dipendenti: ZENRELORModel
    {
        private int id;

        /// <summary>
        /// The view model compares this value with an advance's IdRapportoLavoro when it builds a
        /// printed receipt.
        /// </summary>
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int progressivoassunzione;

        public int ProgressivoAssunzione
        {
            get { return progressivoassunzione; }
            set
            {
                progressivoassunzione = value;
                OnPropertyChanged("ProgressivoAssunzione");
            }
        }



        private string nome;

        public string Nome
        {
            get { return nome; }
            set { nome = value;
                OnPropertyChanged("Nome");
            }
        }

        private Rapportilavoro rapporto;

        /// <summary>
        /// CaricaDipendenti reads DataAssunzione and DataLicenziamento from this record without a
        /// null check, so each loaded employee must carry one.
        /// </summary>
        public Rapportilavoro Rapporto
        {
            get { return rapporto; }
            set {
                rapporto = value;
                OnPropertyChanged("Rapporto");
            }
        }

        private Anagrafica anagrafica;

        public Anagrafica Anagrafica
        {
            get { return anagrafica; }
            set
            {
                anagrafica = value;
                OnPropertyChanged("Anagrafica");
            }
        }

    }
}
