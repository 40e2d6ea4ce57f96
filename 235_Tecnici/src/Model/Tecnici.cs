using GestioneAnagrafica.Model;
using Libreria;

namespace Tecnici.Model
{
    /// <summary>
    /// A technician (staff member): registry data, category, initials, till number and the
    /// notifications enabled ('|'-separated codes).
    /// </summary>
    public class Tecnici : ZENRELORModel
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private Anagrafica anagrafica;
        public Anagrafica Anagrafica { get { return anagrafica; } set { anagrafica = value; OnPropertyChanged("Anagrafica"); } }

        private int tipo;
        public int Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }

        private string sigla;
        public string Sigla { get { return sigla; } set { sigla = value; OnPropertyChanged("Sigla"); } }

        private byte? numerocassa;
        public byte? NumeroCassa { get { return numerocassa; } set { numerocassa = value; OnPropertyChanged("NumeroCassa"); } }

        private string abilitazioninotifiche;
        public string AbilitazioniNotifiche { get { return abilitazioninotifiche; } set { abilitazioninotifiche = value; OnPropertyChanged("AbilitazioniNotifiche"); } }

        /// <summary>The registry name, filled when loaded; never saved.</summary>
        public string Descrizione { get; set; }

        /// <summary>The category's description, filled when loaded; never saved.</summary>
        public string DescrizioneTipo { get; set; }
    }

    /// <summary>A technicians' category; type "CR" has halls assigned.</summary>
    public class Tecnicicategorie : ZENRELORModel
    {
        private int id;
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }

        private string codice;
        public string Codice { get { return codice; } set { codice = value; OnPropertyChanged("Codice"); } }

        private string descrizione;
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

        private string tipo;
        public string Tipo { get { return tipo; } set { tipo = value; OnPropertyChanged("Tipo"); } }
    }

    /// <summary>One hall for the technician: enabled when linked, and whether it is the default.</summary>
    public class TecniciRisorse : ZENRELORModel
    {
        public int IdRisorsa { get; set; }
        public string Descrizione { get; set; }

        private bool swabilitato;
        public bool swAbilitato { get { return swabilitato; } set { swabilitato = value; OnPropertyChanged("swAbilitato"); } }

        private bool swpredefinito;
        public bool swPredefinito { get { return swpredefinito; } set { swpredefinito = value; OnPropertyChanged("swPredefinito"); } }
    }
}
