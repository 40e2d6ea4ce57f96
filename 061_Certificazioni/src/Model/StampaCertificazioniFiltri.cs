/*
 * Inclusive percipient code range and print date used for certificate printing.
 */
using System;

namespace Certificazioni.Model;

public class StampaCertificazioniFiltri
{
    public int PercipienteInizio { get; set; }
    public int PercipienteFine { get; set; }
    public DateTime DataStampa { get; set; }
}
