/*
 * Inherits ZENRELORModel but uses auto-properties, so changing the byte Id or Descrizione raises
 * no notification.
 */
using Libreria;
namespace Aziende.Model
    {
    public class TipiPresenze:ZENRELORModel
        {
        public byte Id { get; set; }
        public string Descrizione { get; set; }
        }
    }
