using Libreria;
using System.ComponentModel.DataAnnotations;
using System.Runtime.CompilerServices;

namespace Sezionaliiva.Model
{
    /// <summary>
    /// A VAT section: the record that 118_Causalicontabili reads, with its change notification and
    /// its required register, number and description.
    /// </summary>
    public class Sezionaliiva : global::Causalicontabili.Model.Sezionaliiva { }

    /// <summary>
    /// An accounting reason offered for a section's receipts and for their collection.
    /// </summary>
    public class Causalicontabili : global::Causalicontabili.Model.Causalicontabili { }

    /// <summary>
    /// A job. Cantiere is the one site tied to it and is checked against the site chosen in a
    /// section.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public int IdAziendaAppalto { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }

    /// <summary>
    /// A site that can be picked for a section. It is listed together with the jobs and validated
    /// against them.
    /// </summary>
    public class Aziendecantieri
    {
        public int Id { get; set; }
        public short IdAzienda { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// A cost centre. Only Id is stored on the section, and Descrizione is what the combo shows.
    /// </summary>
    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
