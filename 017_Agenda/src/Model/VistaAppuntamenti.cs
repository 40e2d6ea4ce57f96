/*
 * Plain view row for an appointment: id, type text and description.
 */
namespace Agenda.Model
{
    public class VistaAppuntamenti
    {
        public int Id { get; set; }
        public string Tipo { get; set; }
        public string Descrizione { get; set; }
    }
}
