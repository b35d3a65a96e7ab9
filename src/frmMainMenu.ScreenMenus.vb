Imports Dalnovel.mdlStart
Imports Dalnovel.mdlFungsi

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler below follows one pattern. It checks access for the screen name, then either
    ''' focuses the open instance or creates a new MDI child. The screen name string is both the
    ''' spCekAkses key and the frmCollection key, so renaming a form means changing both strings.
    ''' </summary>
    Private Sub TransferKeOutletMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransferKeOutletMenuItem.Click

        ' Everything from the access query to Show sits in this Try. An exception thrown by the
        ' new screen's constructor or by Show is therefore reported by the Catch below, just like
        ' a failed access query.
        Try
            ' Access is checked on every click, even for a screen that is already open, so a
            ' denied permission also blocks switching back to its tab.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTransferKeOutlet", "") Then
                ' Every screen uses the same text, so the user is not told which key was refused.
                ' For this one it is "frmTransferKeOutlet".
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exit Sub inside Try still runs Finally, which resets the cursor even though it
                ' was never changed on this path.
                Exit Sub
            End If

            ' Set only after the access check, so the cursor stays normal while the access query
            ' runs and while the denial message is shown.
            Me.Cursor = Cursors.WaitCursor

            ' The match is by type, not by instance, so this menu opens at most one window of each
            ' screen type.
            If Application.OpenForms.OfType(Of frmTransferKeOutlet).Any Then
                ' The Tag read here is the TabPage that MainMenu_MdiChildActivate stored on this
                ' window's first activation. Selecting it raises
                ' MTabControl1_SelectedIndexChanged, which calls Select on the form held in that
                ' tab's own Tag and brings the existing window forward.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTransferKeOutlet").Tag, TabPage))
            Else
                ' No variable keeps the new form. After Show it is held in Application.OpenForms,
                ' which is what the type test above reads on the next click.
                With New frmTransferKeOutlet
                    ' Set before Show so the window opens inside this form. Windows Forms rejects
                    ' this assignment unless this form is an MDI container.
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    ' Showing the child activates it, which raises MdiChildActivate on this form.
                    ' That handler adds its tab, stores the tab in the form's Tag, turns off its
                    ' caption buttons and maximizes it.
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' Any failure, including a failed access query or a missing frmCollection entry, is
            ' shown here instead of escaping the click event.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every path, including denial and errors.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as TransferKeOutletMenuItem_Click. "frmTransferPerlengkapan" is both the access
    ''' key and the collection key.
    ''' </summary>
    Private Sub TransferPerlengkapanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransferPerlengkapanToolStripMenuItem.Click

        ' Unlike the handler above, the open-window test in this Try is a name lookup. A failing
        ' frmCollection read therefore ends in the same Catch as a failed access query.
        Try
            ' "frmTransferPerlengkapan" is its own permission, separate from
            ' "frmTransferKeOutlet", so a login may hold one of the two screens without the other.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTransferPerlengkapan", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' By name: frmTransferKeOutlet is a frmTransferPerlengkapan too.
            If frmCollection.Item("frmTransferPerlengkapan") IsNot Nothing Then
                ' If the Tag found here is not a TabPage, CType throws an InvalidCastException. If
                ' it is Nothing, SelectTab rejects the null page with an ArgumentNullException.
                ' Both end in the Catch below, and no second window is opened.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTransferPerlengkapan").Tag, TabPage))
            Else
                ' Reached only when the name lookup returns Nothing.
                With New frmTransferPerlengkapan
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' Only ex.Message is shown here, without the stack trace that the report errors in
            ' frmKartuStok include.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmAdjStok", the form's class name, not a name built from the menu
    ''' item.
    ''' </summary>
    Private Sub AdjustmentStockToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AdjustmentStockToolStripMenuItem.Click

        ' Same Try and Finally shape as the handlers above, so the cursor is reset even if
        ' building the adjustment screen fails.
        Try
            ' Each handler passes its own key, so one login can be granted one screen and refused
            ' another. Here the key is "frmAdjStok", checked against gStrLoginID as frmLogin set
            ' it at sign-in.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmAdjStok", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            ' This wait cursor is undone in Finally even when the window already exists and only
            ' its tab is selected.
            Me.Cursor = Cursors.WaitCursor

            ' OfType scans Application.OpenForms. A closed adjustment window has already left that
            ' list, so the next click builds a fresh instance instead of bringing back the old
            ' one's entries.
            If Application.OpenForms.OfType(Of frmAdjStok).Any Then
                ' If this window's tab is already the selected one, SelectTab changes no index, so
                ' SelectedIndexChanged does not fire and nothing further happens.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmAdjStok").Tag, TabPage))
            Else
                ' Reached only when no frmAdjStok is open, so at most one adjustment window exists
                ' at a time.
                With New frmAdjStok
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmReceiveData" is both the access key and the collection key.
    ''' </summary>
    Private Sub ReceiveDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ReceiveDataToolStripMenuItem.Click

        Try
            ' The check runs on the shared gObjDbConnection, the same connection frmKartuStok uses
            ' for its report. A query error is caught below, and no window opens.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmReceiveData", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' OfType matches by type, so a frmReceiveData, or any form derived from it, in
            ' Application.OpenForms counts as already open.
            If Application.OpenForms.OfType(Of frmReceiveData).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmReceiveData").Tag, TabPage))
            Else
                ' The new screen's constructor runs here inside Try, so a failure while it is
                ' built is shown by the Catch instead of escaping the menu click.
                With New frmReceiveData
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' The message box closes before Finally runs, so the wait cursor stays during the
            ' error dialog.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmSendData" is both the access key and the collection key.
    ''' </summary>
    Private Sub SendDataToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SendDataToolStripMenuItem.Click

        Try
            ' After LogOutToolStripMenuItem_Click closes every child and another user logs in,
            ' this check runs again for the new gStrLoginID. No window from the earlier session
            ' remains to skip it.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmSendData", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Only the type is tested. Whatever the open frmSendData holds is kept, and no second
            ' copy starts.
            If Application.OpenForms.OfType(Of frmSendData).Any Then
                ' The tab is selected instead of activating the form directly, so the tab strip
                ' and the active child stay in step through MTabControl1_SelectedIndexChanged.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmSendData").Tag, TabPage))
            Else
                With New frmSendData
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    ' Show returns at once because the child is modeless. Finally then resets the
                    ' cursor while the new screen is already on view.
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmBukuBesar" is both the access key and the collection key.
    ''' </summary>
    Private Sub BukuBesarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BukuBesarToolStripMenuItem.Click

        Try
            ' Key "frmBukuBesar". Refusal leaves any open ledger window as it is; only this click
            ' is stopped.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmBukuBesar", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The test and the tab lookup must both refer to the same screen. If frmCollection had
            ' no entry while a frmBukuBesar was open, the lookup would fail and the Catch would
            ' report it.
            If Application.OpenForms.OfType(Of frmBukuBesar).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmBukuBesar").Tag, TabPage))
            Else
                ' The first activation of this new child gives it a tab titled with its Text, as
                ' built in MainMenu_MdiChildActivate.
                With New frmBukuBesar
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' A failure here leaves the menu usable. The click can be repeated once the cause is
            ' cleared.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmBukuPembantu" is both the access key and the collection key.
    ''' </summary>
    Private Sub BukuPembantuToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BukuPembantuToolStripMenuItem.Click

        Try
            ' Key "frmBukuPembantu". A True result from SQL_ExistData is the only way past this
            ' point.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmBukuPembantu", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' A second click while the window is open never constructs another frmBukuPembantu, so
            ' any search it holds survives.
            If Application.OpenForms.OfType(Of frmBukuPembantu).Any Then
                ' The cast is unchecked until run time. A Tag holding anything other than a
                ' TabPage throws here and is reported below.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmBukuPembantu").Tag, TabPage))
            Else
                ' The new child's size and caption buttons are overridden on activation, so only
                ' ShowIcon and MdiParent set here take effect from this handler.
                With New frmBukuPembantu
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmListJurnal" is both the access key and the collection key.
    ''' </summary>
    Private Sub ListJurnalToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListJurnalToolStripMenuItem.Click

        Try
            ' Key "frmListJurnal".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmListJurnal", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Closing the journal list takes it out of Application.OpenForms and disposes its tab
            ' through ActiveMdiChild_FormClosed, so both records clear together.
            If Application.OpenForms.OfType(Of frmListJurnal).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmListJurnal").Tag, TabPage))
            Else
                ' Created only on the first click, or after the earlier window was closed.
                With New frmListJurnal
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' The caption is the same for every screen, so the message text alone tells which step
            ' failed.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmNeracaSaldo" is both the access key and the collection key.
    ''' </summary>
    Private Sub NeracaSaldoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NeracaSaldoToolStripMenuItem.Click

        Try
            ' Key "frmNeracaSaldo". The screen name in the spCekAkses data must match this
            ' spelling exactly, or the check returns False.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmNeracaSaldo", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmNeracaSaldo).Any Then
                ' Selecting this tab hides none of the other children. It only brings this one
                ' forward through the tab's stored form.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmNeracaSaldo").Tag, TabPage))
            Else
                ' MdiParent must be set before Show, or the window would open as a separate
                ' top-level form outside the tab strip.
                With New frmNeracaSaldo
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' Any error from the query, the cast or Show ends here, and no partial window stays
            ' open unless Show itself had already run.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmNeracaOutlet" is both the access key and the collection key.
    ''' </summary>
    Private Sub NeracaOutletToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NeracaOutletToolStripMenuItem.Click

        Try
            ' Key "frmNeracaOutlet", a permission separate from "frmNeracaSaldo".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmNeracaOutlet", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Matches only frmNeracaOutlet, or a type derived from it, among the open forms.
            If Application.OpenForms.OfType(Of frmNeracaOutlet).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmNeracaOutlet").Tag, TabPage))
            Else
                ' A new outlet balance window starts empty; nothing is passed to it from this
                ' menu.
                With New frmNeracaOutlet
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every path through this handler.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmRugiLaba", not a name built from the menu item.
    ''' </summary>
    Private Sub RugiLabaOutletToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RugiLabaOutletToolStripMenuItem.Click

        Try
            ' Key "frmRugiLaba". Access to "frmRugiLabaCompare" does not grant this one.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmRugiLaba", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Only one profit-and-loss window of this type can be open through this menu.
            If Application.OpenForms.OfType(Of frmRugiLaba).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmRugiLaba").Tag, TabPage))
            Else
                ' Built only after the access check has passed, so a refused login never runs this
                ' form's constructor.
                With New frmRugiLaba
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmRugiLabaCompare", so permission for this item is separate from
    ''' frmRugiLaba.
    ''' </summary>
    Private Sub KomparasiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KomparasiToolStripMenuItem.Click

        Try
            ' Key "frmRugiLabaCompare".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmRugiLabaCompare", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The test and the tab lookup below both use frmRugiLabaCompare, so this window and
            ' the one from frmRugiLaba are tracked apart.
            If Application.OpenForms.OfType(Of frmRugiLabaCompare).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmRugiLabaCompare").Tag, TabPage))
            Else
                ' On activation its tab appears beside any open frmRugiLaba tab, since each child
                ' gets its own page.
                With New frmRugiLabaCompare
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmDaftarInventory", the form's class name, not a name built from
    ''' the menu item.
    ''' </summary>
    Private Sub ListInventoryToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListInventoryToolStripMenuItem.Click

        Try
            ' Key "frmDaftarInventory".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmDaftarInventory", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' By name: frmPemakaianBarang is a frmDaftarInventory too.
            If frmCollection.Item("frmDaftarInventory") IsNot Nothing Then
                ' The same cast rules hold as elsewhere: a Tag that is not a TabPage throws, and a
                ' null one makes SelectTab throw. Both are reported below.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmDaftarInventory").Tag, TabPage))
            Else
                ' Reached when the name lookup returns Nothing.
                With New frmDaftarInventory
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmKartuStok", spelled as the form class, not as the menu item.
    ''' </summary>
    Private Sub KartuStockToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KartuStockToolStripMenuItem.Click

        Try
            ' Key "frmKartuStok". The screen opened here runs spRptKartuStok from its print
            ' button.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmKartuStok", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The stock card form sets its date range only in its Load, so bringing an open window
            ' forward keeps the user's last range and picks.
            If Application.OpenForms.OfType(Of frmKartuStok).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmKartuStok").Tag, TabPage))
            Else
                ' A new instance starts with the range from one month back to now, set in
                ' frmKartuStok_Load.
                With New frmKartuStok
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            ' Errors raised later inside the stock card form's own buttons are handled there, not
            ' here.
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as the handlers above, with "frmMasterBarang" as both the access
    ''' key and the collection key.
    ''' </summary>
    Private Sub BarangToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BarangToolStripMenuItem.Click

        Try
            ' The refusal path shows its message and leaves through Finally without touching the
            ' cursor.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMasterBarang", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type against Application.OpenForms.
            If Application.OpenForms.OfType(Of frmMasterBarang).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMasterBarang").Tag, TabPage))
            Else
                ' The activation that follows Show adds the item master's tab and maximizes the
                ' window.
                With New frmMasterBarang
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern, with "frmCategoryItem" as both the access key and the collection
    ''' key.
    ''' </summary>
    Private Sub CategoryItemToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CategoryItemToolStripMenuItem.Click

        Try
            ' Key "frmCategoryItem".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmCategoryItem", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' A closed category window has left Application.OpenForms, so the next click builds it
            ' afresh.
            If Application.OpenForms.OfType(Of frmCategoryItem).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmCategoryItem").Tag, TabPage))
            Else
                ' Created only when no frmCategoryItem is open.
                With New frmCategoryItem
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern, with "frmDaftarPayment" as both the access key and the collection
    ''' key.
    ''' </summary>
    Private Sub DaftarPaymentToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DaftarPaymentToolStripMenuItem.Click

        Try
            ' Key "frmDaftarPayment".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmDaftarPayment", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            If Application.OpenForms.OfType(Of frmDaftarPayment).Any Then
                ' The existing window is reached through its TabPage, not by searching
                ' MdiChildren.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmDaftarPayment").Tag, TabPage))
            Else
                ' A new payment list gets its tab on first activation.
                With New frmDaftarPayment
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern, with "frmSyaratBayar" as both the access key and the collection
    ''' key.
    ''' </summary>
    Private Sub SyaratBayarToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SyaratBayarToolStripMenuItem.Click

        Try
            ' Key "frmSyaratBayar".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmSyaratBayar", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmSyaratBayar).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmSyaratBayar").Tag, TabPage))
            Else
                ' Created only after the check and only when none is open.
                With New frmSyaratBayar
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmKaryawan" is both the access key and the collection key.
    ''' </summary>
    Private Sub PegawaiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PegawaiToolStripMenuItem.Click

        Try
            ' Key "frmKaryawan". This check is separate from the one frmLogin makes, which only
            ' lets the user in.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmKaryawan", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' One employee window at most through this menu.
            If Application.OpenForms.OfType(Of frmKaryawan).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmKaryawan").Tag, TabPage))
            Else
                ' The new window's caption becomes its tab text when MdiChildActivate runs.
                With New frmKaryawan
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmMasterCOA" is both the access key and the collection key.
    ''' </summary>
    Private Sub COA_Click(sender As System.Object, e As System.EventArgs) Handles COA.Click

        Try
            ' Key "frmMasterCOA".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMasterCOA", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type against the open forms.
            If Application.OpenForms.OfType(Of frmMasterCOA).Any Then
                ' Bringing the chart of accounts back keeps whatever it showed; nothing here
                ' reloads it.
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMasterCOA").Tag, TabPage))
            Else
                With New frmMasterCOA
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmDaftarNamaKas" is both the access key and the collection key.
    ''' </summary>
    Private Sub DaftarNamaKasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DaftarNamaKasToolStripMenuItem.Click

        Try
            ' Key "frmDaftarNamaKas".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmDaftarNamaKas", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Matches frmDaftarNamaKas, or a derived form, already open.
            If Application.OpenForms.OfType(Of frmDaftarNamaKas).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmDaftarNamaKas").Tag, TabPage))
            Else
                ' Built fresh when the earlier window has been closed.
                With New frmDaftarNamaKas
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmHarga" is both the access key and the collection key.
    ''' </summary>
    Private Sub HargaToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HargaToolStripMenuItem.Click

        Try
            ' Key "frmHarga".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmHarga", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmHarga).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmHarga").Tag, TabPage))
            Else
                ' On activation its caption buttons are removed, so it closes through the tab
                ' strip's Close commands.
                With New frmHarga
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmSupplier" is both the access key and the collection key.
    ''' </summary>
    Private Sub SupplierToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SupplierToolStripMenuItem.Click

        Try
            ' Key "frmSupplier".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmSupplier", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' One supplier window at most.
            If Application.OpenForms.OfType(Of frmSupplier).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmSupplier").Tag, TabPage))
            Else
                ' A new supplier window gets its tab only when it first becomes the active child.
                With New frmSupplier
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmTipePembayaranPOS" is both the access key and the collection key.
    ''' </summary>
    Private Sub TipePembayaranPOSToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TipePembayaranPOSToolStripMenuItem.Click

        Try
            ' Key "frmTipePembayaranPOS".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTipePembayaranPOS", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmTipePembayaranPOS).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTipePembayaranPOS").Tag, TabPage))
            Else
                ' Created only when none is open.
                With New frmTipePembayaranPOS
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmOutlet" is both the access key and the collection key.
    ''' </summary>
    Private Sub OutletToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OutletToolStripMenuItem.Click

        Try
            ' Key "frmOutlet".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmOutlet", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' A closed outlet window leaves Application.OpenForms, so it is never brought back; a
            ' new one is built instead.
            If Application.OpenForms.OfType(Of frmOutlet).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmOutlet").Tag, TabPage))
            Else
                ' The same MDI setup as the other screens, so its tab and maximized state come
                ' from MainMenu_MdiChildActivate.
                With New frmOutlet
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmMasterMenu" is both the access key and the collection key.
    ''' </summary>
    Private Sub HeaderMenuToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HeaderMenuToolStripMenuItem.Click

        Try
            ' Key "frmMasterMenu", separate from "frmMasterMenuItem".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMasterMenu", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmMasterMenu).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMasterMenu").Tag, TabPage))
            Else
                ' Created only after the access check passes.
                With New frmMasterMenu
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmMasterMenuItem" is both the access key and the collection key.
    ''' </summary>
    Private Sub ItemMenuToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ItemMenuToolStripMenuItem.Click

        Try
            ' Key "frmMasterMenuItem".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMasterMenuItem", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Matches only frmMasterMenuItem, or a derived form, among the open forms.
            If Application.OpenForms.OfType(Of frmMasterMenuItem).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMasterMenuItem").Tag, TabPage))
            Else
                ' A new menu-item window gets its own tab beside any open header-menu tab.
                With New frmMasterMenuItem
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmMasterProduksi" is both the access key and the collection key.
    ''' </summary>
    Private Sub MasterProduksiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MasterProduksiToolStripMenuItem.Click

        Try
            ' Key "frmMasterProduksi".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMasterProduksi", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmMasterProduksi).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMasterProduksi").Tag, TabPage))
            Else
                ' Built fresh when no production master window is open.
                With New frmMasterProduksi
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmRecipe" is both the access key and the collection key.
    ''' </summary>
    Private Sub RecipeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles RecipeToolStripMenuItem.Click

        Try
            ' Key "frmRecipe".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmRecipe", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' One recipe window at most.
            If Application.OpenForms.OfType(Of frmRecipe).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmRecipe").Tag, TabPage))
            Else
                ' Tab and maximized state come from the activation that Show raises.
                With New frmRecipe
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmMapCOAProses" is both the access key and the collection key.
    ''' </summary>
    Private Sub MappingCOAProsesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MappingCOAProsesToolStripMenuItem.Click

        Try
            ' Key "frmMapCOAProses".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMapCOAProses", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmMapCOAProses).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMapCOAProses").Tag, TabPage))
            Else
                ' Created only when none is open.
                With New frmMapCOAProses
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmMapCOADept" is both the access key and the collection key.
    ''' </summary>
    Private Sub MappingCOABrgMenuToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MappingCOABrgMenuToolStripMenuItem.Click

        Try
            ' Key "frmMapCOADept". The menu item's name differs from the form class, but the class
            ' name is what is checked.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmMapCOADept", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type against frmMapCOADept.
            If Application.OpenForms.OfType(Of frmMapCOADept).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmMapCOADept").Tag, TabPage))
            Else
                ' A new mapping window opens inside this form through MdiParent.
                With New frmMapCOADept
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmPO" is both the access key and the collection key.
    ''' </summary>
    Private Sub CreatePOToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CreatePOToolStripMenuItem.Click

        Try
            ' Key "frmPO".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmPO", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' A second click while a purchase order window is open brings it forward instead of
            ' starting another order screen.
            If Application.OpenForms.OfType(Of frmPO).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmPO").Tag, TabPage))
            Else
                ' Created only when no frmPO is open.
                With New frmPO
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmTerimaROG" is both the access key and the collection key.
    ''' </summary>
    Private Sub TerimaBarangPOToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles TerimaBarangPOToolStripMenuItem1.Click

        Try
            ' Key "frmTerimaROG".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTerimaROG", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmTerimaROG).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTerimaROG").Tag, TabPage))
            Else
                ' Built fresh once the earlier receipt window has closed.
                With New frmTerimaROG
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmTransInvoice" is both the access key and the collection key.
    ''' </summary>
    Private Sub InvoiceSupplierToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InvoiceSupplierToolStripMenuItem.Click

        Try
            ' Key "frmTransInvoice".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTransInvoice", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' One supplier invoice window at most.
            If Application.OpenForms.OfType(Of frmTransInvoice).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTransInvoice").Tag, TabPage))
            Else
                ' On activation its caption buttons are removed and it is maximized.
                With New frmTransInvoice
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmDownPayment" is both the access key and the collection key.
    ''' </summary>
    Private Sub DownPaymentToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DownPaymentToolStripMenuItem.Click

        Try
            ' Key "frmDownPayment".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmDownPayment", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmDownPayment).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmDownPayment").Tag, TabPage))
            Else
                ' Created only after the check passes.
                With New frmDownPayment
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmTransAP" is both the access key and the collection key.
    ''' </summary>
    Private Sub PembayaranAPToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PembayaranAPToolStripMenuItem.Click

        Try
            ' Key "frmTransAP".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTransAP", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Matches an open frmTransAP, or a derived form.
            If Application.OpenForms.OfType(Of frmTransAP).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTransAP").Tag, TabPage))
            Else
                ' Its tab appears on first activation after Show.
                With New frmTransAP
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmListPenerimaanPO" is both the access key and the collection key.
    ''' </summary>
    Private Sub DaftarPenerimaanPOToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DaftarPenerimaanPOToolStripMenuItem.Click

        Try
            ' Key "frmListPenerimaanPO".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmListPenerimaanPO", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmListPenerimaanPO).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmListPenerimaanPO").Tag, TabPage))
            Else
                ' Created only when none is open.
                With New frmListPenerimaanPO
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmPOActive" is both the access key and the collection key.
    ''' </summary>
    Private Sub POBelumSelesaiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles POBelumSelesaiToolStripMenuItem.Click

        Try
            ' Key "frmPOActive", separate from "frmPO".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmPOActive", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type against frmPOActive, so an open frmPO does not count.
            If Application.OpenForms.OfType(Of frmPOActive).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmPOActive").Tag, TabPage))
            Else
                ' A new list of open orders gets its own tab.
                With New frmPOActive
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmJurnalUmum", the form's class name.
    ''' </summary>
    Private Sub JurnalUmumToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles JurnalUmumToolStripMenuItem.Click

        Try
            ' Key "frmJurnalUmum".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmJurnalUmum", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmJurnalUmum).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmJurnalUmum").Tag, TabPage))
            Else
                ' Built fresh after the earlier journal window has closed.
                With New frmJurnalUmum
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. The key is "frmJurnalKas", the form's class name.
    ''' </summary>
    Private Sub TransaksiKasToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TransaksiKasToolStripMenuItem.Click

        Try
            ' Key "frmJurnalKas". The menu item's name differs from the form class, but the class
            ' name is what is checked.
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmJurnalKas", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' One cash journal window at most.
            If Application.OpenForms.OfType(Of frmJurnalKas).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmJurnalKas").Tag, TabPage))
            Else
                ' Created only when none is open.
                With New frmJurnalKas
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmPersediaan" is both the access key and the collection key.
    ''' </summary>
    Private Sub PersediaanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PersediaanToolStripMenuItem.Click

        Try
            ' Key "frmPersediaan".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmPersediaan", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmPersediaan).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmPersediaan").Tag, TabPage))
            Else
                ' Tab and maximized state come from MainMenu_MdiChildActivate.
                With New frmPersediaan
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmDataOutlet" is both the access key and the collection key.
    ''' </summary>
    Private Sub DataOutletToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DataOutletToolStripMenuItem.Click

        Try
            ' Key "frmDataOutlet", separate from "frmOutlet".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmDataOutlet", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type against frmDataOutlet, so an open frmOutlet does not count.
            If Application.OpenForms.OfType(Of frmDataOutlet).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmDataOutlet").Tag, TabPage))
            Else
                ' Created only after the check passes.
                With New frmDataOutlet
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmPemakaianBarang" is both the access key and the collection key.
    ''' </summary>
    Private Sub PemakaianBarangToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PemakaianBarangToolStripMenuItem.Click

        Try
            ' Key "frmPemakaianBarang", checked on its own, apart from "frmDaftarInventory".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmPemakaianBarang", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmPemakaianBarang).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmPemakaianBarang").Tag, TabPage))
            Else
                ' Its tab is separate from any inventory list tab.
                With New frmPemakaianBarang
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmPenjualan" is both the access key and the collection key.
    ''' </summary>
    Private Sub LaporanPenjualanToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LaporanPenjualanToolStripMenuItem.Click

        Try
            ' Key "frmPenjualan".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmPenjualan", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmPenjualan).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmPenjualan").Tag, TabPage))
            Else
                ' Created only when no sales report window is open.
                With New frmPenjualan
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmPettyCashOutlet" is both the access key and the collection key.
    ''' </summary>
    Private Sub ListPettyCashOutletToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListPettyCashOutletToolStripMenuItem.Click

        Try
            ' Key "frmPettyCashOutlet".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmPettyCashOutlet", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' One petty cash window at most.
            If Application.OpenForms.OfType(Of frmPettyCashOutlet).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmPettyCashOutlet").Tag, TabPage))
            Else
                ' Built fresh once the earlier window has closed.
                With New frmPettyCashOutlet
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmProsesDataSales" is both the access key and the collection key.
    ''' </summary>
    Private Sub ListProsesDataSalesToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListProsesDataSalesToolStripMenuItem.Click

        Try
            ' Key "frmProsesDataSales".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmProsesDataSales", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmProsesDataSales).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmProsesDataSales").Tag, TabPage))
            Else
                ' A new window gets its tab on first activation.
                With New frmProsesDataSales
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern. "frmTransaksiHarian" is both the access key and the collection key.
    ''' </summary>
    Private Sub ListTransaksiHarianToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListTransaksiHarianToolStripMenuItem.Click

        Try
            ' Key "frmTransaksiHarian".
            If Not SQL_ExistData(gObjDbConnection, "exec spCekAkses @param1,@param2", gStrLoginID, "frmTransaksiHarian", "") Then
                MessageBox.Show("Anda tidak memiliki akses pada aplikasi ini!", "Akses Ditolak", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' Test by type.
            If Application.OpenForms.OfType(Of frmTransaksiHarian).Any Then
                MTabControl1.SelectTab(CType(frmCollection.Item("frmTransaksiHarian").Tag, TabPage))
            Else
                ' Created only after the check passes and when none is open.
                With New frmTransaksiHarian
                    .MdiParent = Me
                    .ShowIcon = True
                    .Refresh()
                    .Show()
                End With
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Click Menu", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Resets the cursor on every path through the last handler, as in all the others.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

End Class
