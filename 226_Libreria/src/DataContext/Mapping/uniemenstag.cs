/*
 * Maps uniemenstag for Entity Framework Core: a tag row links to three possible parents and
 * carries four fixed-size decimal columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenstag : IEntityTypeConfiguration<Libreria.Model.uniemenstag>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenstag> modelBuilder)
        {
            // A tag row can point to an employee, a company and a CIG company record, each through
            // bridator own key.
            modelBuilder.HasOne(z => z.uniemensdipendenti)
                .WithMany(z => z.uniemenstag)
                .HasForeignKey(z => z.IdUniemensdipendenti);
            modelBuilder.HasOne(z => z.uniemensazienda)
                .WithMany(z => z.uniemenstag)
                .HasForeignKey(z => z.IdUniemensazienda);
            // Each parent's uniemenstag collection gathers the tags that point to it, so one tag
            // can appear in up to three collections.
            modelBuilder.HasOne(z => z.uniemenscigazienda)
                .WithMany(z => z.uniemenstag)
                .HasForeignKey(z => z.IdUniemensCIGAzienda);

            // Eight digits with two decimals allow Importo, Imponibile and Valore up to 999999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Imponibile).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);
            // NumeroDipendenti keeps two decimals, so a fractional count such as 12.50 fits, up to
            // 99999.99.
            modelBuilder.Property(x => x.NumeroDipendenti).HasPrecision(7, 2);
        }
    }
}
