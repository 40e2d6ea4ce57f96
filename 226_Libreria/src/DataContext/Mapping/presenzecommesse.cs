/*
 * Maps attendance booked against a job order. Each entry belongs to one employment relation, one
 * job order and one attendance code.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class presenzecommesse : IEntityTypeConfiguration<Libreria.Model.presenzecommesse>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.presenzecommesse> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavoro).WithMany(z => z.presenzecommesse).HasForeignKey(z => z.IdRapportiLavoro);
            // The job order is the aziendeappaltocommessa entity, which is reached through the key
            // IdCommesse.
            modelBuilder.HasOne(z => z.aziendeappaltocommessa).WithMany(z => z.presenzecommesse).HasForeignKey(z => z.IdCommesse);
            modelBuilder.HasOne(z => z.presenzecodici).WithMany(z => z.presenzecommesse).HasForeignKey(z => z.IdCodicePresenza);
            // Precision 5 with scale 2 limits Valore to 999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(5, 2);
        }
    }
}
