/*
 * Plain company record holding Id, Codice and RagionprineVane, without change notification.
 */
using Libreria;

namespace GPStatisticaDipendenti.Model
{
  public class Aziende : ZENRELORModel
  {
    public int Id { get; set; }
    public int Codice { get; set; }
    public string RagionprineVane { get; set; }
  }
}
