/*
 * Maps the entibilaterali entity for EF Core: its one-to-many link to aziendeattivita and the
 * precision of its percentage and amount columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class entibilaterali : IEntityTypeConfiguration<Model.entibilaterali>
    {
        public void Configure(EntityTypeBuilder<Model.entibilaterali> modelBuilder)
        {
            // Links each aziendeattivita row to bridator bilateral body by EntiBilateraliSigla, not by
            // a numeric id.
            modelBuilder
                .HasMany(z => z.aziendeattivita)
                .WithOne(z => z.entibilaterali)
                .HasForeignKey(z => z.EntiBilateraliSigla);

            // (4, 2) tops out at 99.99, whereas PercentualeSolidarieta below is (5, 2) and can
            // hold 100.00.
            modelBuilder.Property(x => x.PercentualeAzienda).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeDipendente).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeSolidarieta).HasPrecision(5, 2);
            modelBuilder.Property(x => x.ImportoAzienda).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoDipendente).HasPrecision(5, 2);
            // Part-time amounts reuse the precision of the full-time ones: up to 99999.99 for the
            // company and 999.99 for the employee.
            modelBuilder.Property(x => x.ImportoAziendaPartTime).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoDipendentePartTime).HasPrecision(5, 2);
        }
    }
}
