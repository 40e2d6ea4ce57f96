/*
 * Declares how EF Core relates the technician entity to the other tables. The technician is the
 * dependent in one relationship and the principal in all the rest. Each call pairs a collection on
 * one side with a single reference on the other, and names the foreign key property explicitly.
 * Many of these keys have role-specific names, so every line must match a property that exists on
 * its model.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a technician to bridator client record and to every table that points back at a technician,
    /// each through a foreign key that naming conventions alone would not pick up.
    /// </summary>
    public class tecnici : IEntityTypeConfiguration<Libreria.Model.tecnici>
	{
        /// <summary>
        /// EF Core calls this when it builds the model. Each call sets up a separate navigation
        /// pair, so the calls can run in any order.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.tecnici> modelBuilder)
        {
            // Here the technician is the dependent. IdAnagrafica on the technician holds the
            // client record's key, and whether IdAnagrafica is nullable decides whether this link
            // is required.
            modelBuilder.HasOne(z => z.anagrafica)
                .WithMany(z => z.tecnici)
                .HasForeignKey(z => z.IdAnagrafica);
            // assistenza rows point at the technician through IdTecniciLavorazione rather than a
            // plain technician key.
            modelBuilder.HasMany(z => z.assistenza)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecniciLavorazione);
            modelBuilder.HasMany(z => z.interventi)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnici);
            modelBuilder.HasMany(z => z.agenda)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.comunicazioni)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnici);
            modelBuilder.HasMany(z => z.commesse)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.assegnazioni)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.trattative)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnici);
            modelBuilder.HasMany(z => z.contatti)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnici);
            // movimentimagazzinoarticoli rows point at the technician through IdTecnicoFirma, as
            // do depositotemperature, depositosanificazioni and articolimanutenzioni further down.
            modelBuilder.HasMany(z => z.movimentimagazzinoarticoli)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnicoFirma);
            // This key carries its own role name, IdCameriera, and gestionepuntiaddebito below
            // uses IdCameriere. Both still reference this technician.
            modelBuilder.HasMany(z => z.camerierepiani)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdCameriera);
            modelBuilder.HasMany(z => z.movimentiparcellazione)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.gestionepuntiaddebito)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdCameriere);
            // The same relationship is also declared from the tecnicirisorse side, so a change to
            // this key must be made there too.
            modelBuilder.HasMany(z => z.tecnicirisorse)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.housekeeping)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            // housekeeping references a technician twice, through IdTecnico and
            // IdTecnicoDestinatario. Each key gets its own distinct navigation pair, which lets
            // both relationships exist side by side without EF Core mixing them up.
            modelBuilder.HasMany(z => z.housekeeping_IdTecnicoDestinatario)
                .WithOne(z => z.tecnici_IdTecnicoDestinatario)
                .HasForeignKey(z => z.IdTecnicoDestinatario);
            modelBuilder.HasMany(z => z.housekeepingdettaglio)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.housekeepingsettoricameriere)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.comunicazioniletture)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.memorandum)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.memorandumletture)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.memorandumnotaspese)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnico);
            modelBuilder.HasMany(z => z.depositotemperature)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnicoFirma);
            modelBuilder.HasMany(z => z.depositosanificazioni)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnicoFirma);
            modelBuilder.HasMany(z => z.articolimanutenzioni)
                .WithOne(z => z.tecnici)
                .HasForeignKey(z => z.IdTecnicoFirma);
        }
    }
}
