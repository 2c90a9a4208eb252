<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class olvass_el
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(560, 420)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "Szinkronizálás - Olvass el!" & vbCrLf &
            vbCrLf &
            "A program a kijelölt fájlokat és mappákat egy választott mappába másolja és szinkronizálja, FTP-re és SFTP-re menti, becsomagolja és kicsomagolja, két mappát összehasonlít, időzítve ment, és a felhasználók fájlokat küldhetnek egymásnak." & vbCrLf &
            vbCrLf &
            "Feladatok" & vbCrLf &
            "Egy feladat fájlok és mappák listája. Hozzáadás: új feladat a megadott névvel; a Szerkesztés felirattal adhatók hozzá vagy vehetők ki a fájlok és mappák, a Törlés felirat törli a feladatot. A program csak a kipipált feladatokkal dolgozik." & vbCrLf &
            vbCrLf &
            "Programmentések" & vbCrLf &
            "Programok beállításait tartalmazó mappák, ugyanúgy kezelve, mint a feladatok. A Fájlok menü Visszaállítás alapállapotba pontja visszaállítja a listát." & vbCrLf &
            vbCrLf &
            "Szűrők" & vbCrLf &
            "A Szűrők használata bekapcsolásakor csak a kipipált végződésű fájlok (pl. *.doc) kerülnek másolásra, mentésre, becsomagolásra és küldésre. Új szűrő: írja be a végződést, majd Hozzáadás." & vbCrLf &
            vbCrLf &
            "Másolás" & vbCrLf &
            "A kipipált feladatokat és programokat a választott mappába másolja. Ha a célhelyen már van ilyen fájl, a Beállítások menü ""Ha a célhelyen újabb a fájl"" és ""Ha a célhelyen régebbi a fájl"" pontja dönti el, hogy rákérdez-e, melyik maradjon." & vbCrLf &
            vbCrLf &
            "FTP mentés, SFTP mentés" & vbCrLf &
            "A kipipált feladatokat az FTP részben megadott kiszolgálóra, felhasználónévvel és jelszóval, a Mappa mezőben megadott mappába tölti fel. Az SFTP mentés a Szinkronizálás menüben van." & vbCrLf &
            vbCrLf &
            "Becsomagolás, Kicsomagolás" & vbCrLf &
            "A Becsomagolás a kipipált feladatokat archívumba csomagolja; a formátum (Zip, 7z, Gzip, Bzip2, Tar) a Beállítások menüben választható. A Kicsomagolás (Szinkronizálás menü) az archívumokat egy választott mappába bontja ki." & vbCrLf &
            vbCrLf &
            "Szinkronizálás (két mappa összehasonlítása)" & vbCrLf &
            "Adjon meg egy bal és egy jobb oldali mappát, majd Összehasonlítás. A nyilak mutatják, melyik fájl merre másolódik; a nyílra kattintva a másolás iránya változtatható, a kijelölt fájlok a kuka képpel törölhetők. A Szinkronizálás gomb elvégzi a másolást." & vbCrLf &
            vbCrLf &
            "Időzítés" & vbCrLf &
            "Naponta vagy hetente egy adott időpontban, illetve óránként menti a kipipált feladatokat a megadott mappába. Ha egy időzített mentés elmaradt, a program induláskor felajánlja." & vbCrLf &
            vbCrLf &
            "Fájl küldése, kapott fájlok" & vbCrLf &
            "A Fájl küldése a kipipált feladatokat és programokat, illetve az Egyéb fájlok közé felvett fájlokat elküldi a kiválasztott felhasználóknak. A Kapott fájlok keresése megkeresi és letölti a nekünk küldött fájlokat; az Automatikusan letöltendő fájlok listáján lévők kérdés nélkül töltődnek le." & vbCrLf &
            vbCrLf &
            "Felhasználók" & vbCrLf &
            "A Beállítások menüben: Új felhasználó, Bejelentkezés más felhasználóval, Jelszó módosítása, Felhasználó törlése és Automatikus bejelentkezés. A fájlküldéshez be kell jelentkezni." & vbCrLf &
            vbCrLf &
            "Tálca" & vbCrLf &
            "A program a tálcáról is kezelhető: a tálcaikon menüjéből a műveletek és a beállítások elérhetők. A beállításokat a Módosítások mentése menti, a Kilépés bezárja a programot."
        '
        'olvass_el
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 420)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "olvass_el"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Olvass el!"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
