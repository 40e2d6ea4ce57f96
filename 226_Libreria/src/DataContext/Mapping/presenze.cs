/*
 * Maps an attendance entry tied to one employment relation, one attendance code and one payslip.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class presenze : IEntityTypeConfiguration<Libreria.Model.presenze>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.presenze> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavoro).WithMany(z => z.presenze).HasForeignKey(z => z.IdRapportiLavoro);
            // presenzecodici declares this relation again from its side on the same
            // IdCodicePresenza key, so both declarations must keep the same key.
            modelBuilder.HasOne(z => z.presenzecodici).WithMany(z => z.presenze).HasForeignKey(z => z.IdCodicePresenza);
            modelBuilder.HasOne(z => z.cedolini).WithMany(z => z.presenze).HasForeignKey(z => z.IdCedolini);
            // Valore and ValoreAppoggio share precision 5 with scale 2, so neither can exceed
            // 999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(5, 2);
            modelBuilder.Property(x => x.ValoreAppoggio).HasPrecision(5, 2);
        }
    }
}
