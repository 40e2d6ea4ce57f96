/*
 * Pairs a date with an optional description, one entry per calendar event.
 */
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json.Linq;
using System;
using System.Net.Http;
using System.Text.Json;

namespace Planning.Model
{
    public class DatiEventi
    {
        public DateTime Data { get; set; }
        public String? Descrizione { get; set; }
    }
}
