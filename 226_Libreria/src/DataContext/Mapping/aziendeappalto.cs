using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the contract (appalto) entity and bridator links to the company, to registry records
    /// and to work orders.
    /// </summary>
    public class aziendeappalto : IEntityTypeConfiguration<Libreria.Model.aziendeappalto>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeappalto> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendeappalto).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.aziendeappalto).HasForeignKey(z => z.EnteAppaltante);
            // The second link to anagrafica needs bridator own navigation pair so EF Core can tell it
            // apart from the EnteAppaltante link on the same type.
            modelBuilder.HasOne(z => z.anagrafica_IDCommittente).WithMany(z => z.aziendeappalto_IDCommittente).HasForeignKey(z => z.IDCommittente);
            // Same relationship as the one configured from aziendeappaltocommessa. Both ends must
            // name the same navigations and foreign key.
            modelBuilder.HasMany(z => z.aziendeappaltocommessa).WithOne(z => z.aziendeappalto).HasForeignKey(z => z.IdAziendaAppalto);
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.aziendeappalto).HasForeignKey(z => z.IdAppaltoCommessa);
        }
    }
}
