/*
 * Configures the obvitix entity: an explicit Id key, nine foreign keys, and the precision of two
 * telephone cost columns. Five of the keys point at canali and pair with separately named
 * collections. The others reach ctrhotel, articoli, codiciiva and cancellationpolicy through
 * single unsuffixed navigations. Because the key names differ from the navigation names, each
 * relationship spells out its foreign key instead of relying on EF Core conventions.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Hotel settings row with five separate links to canali, each needing bridator own named collection
    /// on the channel side.
    /// </summary>
    public class obvitix : IEntityTypeConfiguration<Libreria.Model.obvitix>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.obvitix> modelBuilder)
        {
            modelBuilder
                .HasKey(z => z.Id);
            // IdCtrHotel ties the row to its ctrhotel parent; the inverse obvitix collection on
            // ctrhotel gathers every row that references that parent.
            modelBuilder.HasOne(z => z.ctrhotel)
                                .WithMany(z => z.obvitix)
                                .HasForeignKey(z => z.IdCtrHotel);
            // The articoli link uses IdArrangiamentoDefault as its key, a name EF Core would not
            // infer from the navigation, so it is given here.
            modelBuilder.HasOne(z => z.articoli)
                                .WithMany(z => z.obvitix)
                                .HasForeignKey(z => z.IdArrangiamentoDefault);

            // Each channel role (default, portals, booking engine, walk-ins, events) has bridator own
            // key and inverse collection so EF Core keeps them apart.
            modelBuilder
                .HasOne(z => z.canali_IdCanale)
                .WithMany(z => z.obvitix_IdCanale)
                .HasForeignKey(z => z.IdCanale);

            // The codiciiva link sits between the canali mappings but is independent of them; its
            // key is CodiceIvaServiziAlberghieri.
            modelBuilder
                .HasOne(z => z.codiciiva)
                .WithMany(z => z.obvitix)
                .HasForeignKey(z => z.CodiceIvaServiziAlberghieri);

            modelBuilder
                .HasOne(z => z.canali_IdCanalePortali)
                .WithMany(z => z.obvitix_IdCanalePortali)
                .HasForeignKey(z => z.IdCanalePortali);

            modelBuilder
                .HasOne(z => z.canali_IdCanaleBookingEngine)
                .WithMany(z => z.obvitix_IdCanaleBookingEngine)
                .HasForeignKey(z => z.IdCanaleBookingEngine);

            modelBuilder
                .HasOne(z => z.canali_IdCanalePassanti)
                .WithMany(z => z.obvitix_IdCanalePassanti)
                .HasForeignKey(z => z.IdCanalePassanti);

            modelBuilder
                .HasOne(z => z.canali_IdCanaleEventi)
                .WithMany(z => z.obvitix_IdCanaleEventi)
                .HasForeignKey(z => z.IdCanaleEventi);

            modelBuilder
                .HasOne(z => z.cancellationpolicy)
                .WithMany(z => z.obvitix)
                .HasForeignKey(z => z.IdCancellationPolicy);
            // Both telephone columns use precision 3, scale 2: one digit before the point, so the
            // largest value is 9.99 and a multiplier of 10 or more cannot be stored.
            modelBuilder
                    .Property(x => x.TelefonoValoreScatto)
                    .HasPrecision(3, 2);

            modelBuilder
                    .Property(x => x.TelefonoMoltiplicatoreCosto)
                    .HasPrecision(3, 2);
        }
    }
}
