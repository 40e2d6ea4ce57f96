/*
 * Holds one form's current selections: four chosen entities, two table values, three nullable
 * dates and two switches. Each setter stores its backing field and then calls OnPropertyChanged
 * with the property's own name, so a bound view refreshes when a selection is replaced. Changing a
 * field inside a referenced object notifies only if that object's own setters do, and Aziende's do
 * not.
 */
using System;

namespace Formulario.Model
{
    public class Formulario : Libreria.ZENRELORModel
    {
        private Studio studio;

        private Aziende azienda;

        private Aziendeattivita attivita;

        private Dipendenti dipendente;

        private Libreria.GestioneTabelle.Tabelle tipostampa;

        /// <summary>
        /// Dal and Al are nullable, and nothing here requires Al to fall after Dal. A range may
        /// therefore be open at either end or reversed.
        /// </summary>
        private DateTime? dal;

        private DateTime? al;

        private DateTime? datadocumento;

        private Libreria.GestioneTabelle.Tabelle riferimentodate;

        private bool swescludiattivitachiuse;

        private bool swforzadaterapportolavoro;

        public Studio Studio { get => studio; set { studio = value; OnPropertyChanged("Studio"); } }

        public Aziende Azienda { get => azienda; set { azienda = value; OnPropertyChanged("Azienda"); } }

        public Aziendeattivita Attivita { get => attivita; set { attivita = value; OnPropertyChanged("Attivita"); } }

        public Dipendenti Dipendente { get => dipendente; set { dipendente = value; OnPropertyChanged("Dipendente"); } }

        public Libreria.GestioneTabelle.Tabelle TipoStampa { get => tipostampa; set { tipostampa = value; OnPropertyChanged("TipoStampa"); } }

        public DateTime? Dal { get => dal; set { dal = value; OnPropertyChanged("Dal"); } }

        public DateTime? Al { get => al; set { al = value; OnPropertyChanged("Al"); } }

        public DateTime? DataDocumento { get => datadocumento; set { datadocumento = value; OnPropertyChanged("DataDocumento"); } }

        public Libreria.GestioneTabelle.Tabelle RiferimentoDate { get => riferimentodate; set { riferimentodate = value; OnPropertyChanged("RiferimentoDate"); } }

        /// <summary>
        /// The notification string must match the property name exactly, including the lowercase sw
        /// prefix, or bound views will miss the change.
        /// </summary>
        public bool swEscludiAttivitaChiuse { get => swescludiattivitachiuse; set { swescludiattivitachiuse = value; OnPropertyChanged("swEscludiAttivitaChiuse"); } }

        public bool swForzaDateRapportoLavoro { get => swforzadaterapportolavoro; set { swforzadaterapportolavoro = value; OnPropertyChanged("swForzaDateRapportoLavoro"); } }
    }
}
