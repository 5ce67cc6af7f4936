''' <summary>
''' Slot accessors for the main runtime object. Every property returns the slot itself, not its
''' value, so a caller can bind to it or read and write through it. The index for each slot is a
''' shared field of S10_main. Those fields must be resolved before any property here is read; until
''' then each field holds the Integer default of 0, and the call asks for index 0 instead of the
''' named slot.
''' </summary>
Public Class S10_Slots_main
    ''' <summary>
    ''' This field is public and read on every property access, so assigning another object
    ''' redirects every later lookup made through this wrapper.
    ''' </summary>
    Public ic As NormeLor.SmaragdObject
    ''' <summary>
    ''' The object is stored as given and is not checked for Nothing. A null argument fails only at
    ''' the first property read, when SlotByIndex is called on it.
    ''' </summary>
    Public Sub New(ByVal myic As NormeLor.SmaragdObject)
        ' The wrapper copies no slot or value when it is built. It keeps only this reference, and
        ' every property later calls SlotByIndex on whatever ic holds at that moment.
        ic = myic
    End Sub
    ''' <summary>
    ''' No slot is cached: each read calls SlotByIndex again. Code that uses the same slot many
    ''' times can fetch it once and keep it.
    ''' </summary>
    Public ReadOnly Property project As NormeLor.Slot
        Get
            ' The index is read from the shared S10_main field on every call, not captured when
            ' the wrapper is built. An index resolved after construction is therefore used by the
            ' next read. Every wrapper instance uses the same index and differs only in the object
            ' it asks.
            Return ic.SlotByIndex(S10_main.slotindex_project)
        End Get
    End Property
    Public ReadOnly Property startscreen As NormeLor.Slot
        Get
            ' For example, if neither slotindex_project nor slotindex_startscreen has been
            ' resolved, both are 0. Then project and startscreen return the same slot, and a write
            ' through one shows up through the other.
            Return ic.SlotByIndex(S10_main.slotindex_startscreen)
        End Get
    End Property
    Public ReadOnly Property logonexitclass As NormeLor.Slot
        Get
            ' The getter only returns the slot. It does not load, check or act on the slot's
            ' value, so any use of that value happens in the caller.
            Return ic.SlotByIndex(S10_main.slotindex_logonexitclass)
        End Get
    End Property
    Public ReadOnly Property dateformat As NormeLor.Slot
        Get
            ' dateformat and decimalseparator are independent slots. No formatting or parsing
            ' happens here, so changing one never changes the other through this wrapper.
            Return ic.SlotByIndex(S10_main.slotindex_dateformat)
        End Get
    End Property
    Public ReadOnly Property decimalseparator As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_decimalseparator)
        End Get
    End Property
    Public ReadOnly Property language As NormeLor.Slot
        Get
            ' language is a single slot with its own index. It is distinct from devlanguages
            ' further down, and writing one does not touch the other.
            Return ic.SlotByIndex(S10_main.slotindex_language)
        End Get
    End Property
    Public ReadOnly Property usercatalog As NormeLor.Slot
        Get
            ' usercatalog, lockpath, userpath and targetpath are four separate slots. This wrapper
            ' does not join, normalise or check paths between them.
            Return ic.SlotByIndex(S10_main.slotindex_usercatalog)
        End Get
    End Property
    Public ReadOnly Property lockpath As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_lockpath)
        End Get
    End Property
    Public ReadOnly Property userpath As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_userpath)
        End Get
    End Property
    Public ReadOnly Property targetpath As NormeLor.Slot
        Get
            ' targetpath is read through its own index, independently of userpath. Nothing here
            ' copies a default from one path slot to another.
            Return ic.SlotByIndex(S10_main.slotindex_targetpath)
        End Get
    End Property
    Public ReadOnly Property dbcachesizekb As NormeLor.Slot
        Get
            ' Nothing here converts units or checks a range. A zero or negative value written
            ' through the returned slot is not rejected by this wrapper.
            Return ic.SlotByIndex(S10_main.slotindex_dbcachesizekb)
        End Get
    End Property
    Public ReadOnly Property timeoutminutes As NormeLor.Slot
        Get
            ' Like dbcachesizekb, timeoutminutes is handed back unchanged, with no unit conversion
            ' or bounds check in this getter.
            Return ic.SlotByIndex(S10_main.slotindex_timeoutminutes)
        End Get
    End Property
    ''' <summary>
    ''' dbconnection is a single slot of its own and is separate from the numbered connection slots
    ''' below.
    ''' </summary>
    Public ReadOnly Property dbconnection As NormeLor.Slot
        Get
            ' Reading dbconnection never touches dbconnection1 to dbconnection7. Code that needs
            ' every connection slot must read all eight properties.
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection)
        End Get
    End Property
    ''' <summary>
    ''' Seven numbered database sets follow, each with a name, connection, update and owner slot.
    ''' There is no indexed form, so code that walks the sets must name all seven. An eighth set
    ''' needs four new indices in S10_main and four new properties here.
    ''' </summary>
    Public ReadOnly Property dbname1 As NormeLor.Slot
        Get
            ' For set n, each getter reads the S10_main field that carries the same n in its name;
            ' for example, dbname3 reads slotindex_dbname3. Keep the two numbers matched when
            ' editing, because a mismatch still compiles and quietly returns another set's slot.
            Return ic.SlotByIndex(S10_main.slotindex_dbname1)
        End Get
    End Property
    Public ReadOnly Property dbconnection1 As NormeLor.Slot
        Get
            ' Each member of a set is fetched by its own SlotByIndex call, so reading a whole set
            ' costs four lookups. Nothing but the names ties the four slots together.
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection1)
        End Get
    End Property
    Public ReadOnly Property dbupdate1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate1)
        End Get
    End Property
    Public ReadOnly Property dbowner1 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner1)
        End Get
    End Property
    Public ReadOnly Property dbname2 As NormeLor.Slot
        Get
            ' Set 2 repeats set 1's order of name, connection, update and owner. Keeping every set
            ' in that order makes a missing or duplicated member easy to spot.
            Return ic.SlotByIndex(S10_main.slotindex_dbname2)
        End Get
    End Property
    Public ReadOnly Property dbconnection2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection2)
        End Get
    End Property
    Public ReadOnly Property dbupdate2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate2)
        End Get
    End Property
    Public ReadOnly Property dbowner2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner2)
        End Get
    End Property
    Public ReadOnly Property dbname3 As NormeLor.Slot
        Get
            ' Set 3 starts here. Each of its four getters reads a slotindex_ field ending in 3,
            ' and one left unresolved falls back to index 0 like any other.
            Return ic.SlotByIndex(S10_main.slotindex_dbname3)
        End Get
    End Property
    Public ReadOnly Property dbconnection3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection3)
        End Get
    End Property
    Public ReadOnly Property dbupdate3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate3)
        End Get
    End Property
    Public ReadOnly Property dbowner3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner3)
        End Get
    End Property
    Public ReadOnly Property dbname4 As NormeLor.Slot
        Get
            ' Set 4 follows the same pattern. If its four index fields are still 0, all four
            ' getters return the same slot as every other unresolved property.
            Return ic.SlotByIndex(S10_main.slotindex_dbname4)
        End Get
    End Property
    Public ReadOnly Property dbconnection4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection4)
        End Get
    End Property
    Public ReadOnly Property dbupdate4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate4)
        End Get
    End Property
    Public ReadOnly Property dbowner4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner4)
        End Get
    End Property
    Public ReadOnly Property dbname5 As NormeLor.Slot
        Get
            ' Set 5 keeps the same four-member order and the same per-call lookup.
            Return ic.SlotByIndex(S10_main.slotindex_dbname5)
        End Get
    End Property
    Public ReadOnly Property dbconnection5 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection5)
        End Get
    End Property
    Public ReadOnly Property dbupdate5 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate5)
        End Get
    End Property
    Public ReadOnly Property dbowner5 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner5)
        End Get
    End Property
    Public ReadOnly Property dbname6 As NormeLor.Slot
        Get
            ' Set 6 keeps the same order; its slots are reached only by name, since there is no
            ' indexed form.
            Return ic.SlotByIndex(S10_main.slotindex_dbname6)
        End Get
    End Property
    Public ReadOnly Property dbconnection6 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection6)
        End Get
    End Property
    Public ReadOnly Property dbupdate6 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate6)
        End Get
    End Property
    Public ReadOnly Property dbowner6 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner6)
        End Get
    End Property
    Public ReadOnly Property dbname7 As NormeLor.Slot
        Get
            ' Set 7 is the last one. There is no dbname8, so code that walks the sets must stop at
            ' 7.
            Return ic.SlotByIndex(S10_main.slotindex_dbname7)
        End Get
    End Property
    Public ReadOnly Property dbconnection7 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbconnection7)
        End Get
    End Property
    Public ReadOnly Property dbupdate7 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbupdate7)
        End Get
    End Property
    Public ReadOnly Property dbowner7 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbowner7)
        End Get
    End Property
    ''' <summary>
    ''' The RFC and SAP logon slots are plain slots like the rest. A value a caller writes through
    ''' them reaches the runtime object without any step in this wrapper.
    ''' </summary>
    Public ReadOnly Property rfcconnection As NormeLor.Slot
        Get
            ' rfcconnection is separate from dbconnection and the numbered database connections.
            ' Each reads its own index, so setting one does not fill the others.
            Return ic.SlotByIndex(S10_main.slotindex_rfcconnection)
        End Get
    End Property
    Public ReadOnly Property rfcuser As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_rfcuser)
        End Get
    End Property
    Public ReadOnly Property rfcpassword As NormeLor.Slot
        Get
            ' rfcpassword and oldrfcpassword are two separate slots. Writing rfcpassword does not
            ' move the previous value into oldrfcpassword here, so a caller that needs both must
            ' write both.
            Return ic.SlotByIndex(S10_main.slotindex_rfcpassword)
        End Get
    End Property
    Public ReadOnly Property oldrfcpassword As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_oldrfcpassword)
        End Get
    End Property
    Public ReadOnly Property rfcclient As NormeLor.Slot
        Get
            ' rfcclient reads its own index. It is not derived from rfcconnection or rfcuser in
            ' this wrapper.
            Return ic.SlotByIndex(S10_main.slotindex_rfcclient)
        End Get
    End Property
    Public ReadOnly Property saptcodeprefix As NormeLor.Slot
        Get
            ' saptcodeprefix and saptcode are distinct slots. This getter does not combine the
            ' prefix with the code, so any joining is left to the caller.
            Return ic.SlotByIndex(S10_main.slotindex_saptcodeprefix)
        End Get
    End Property
    Public ReadOnly Property serverid As NormeLor.Slot
        Get
            ' serverid is one more independent slot. Like the others, it returns the slot at index
            ' 0 if its field is unresolved.
            Return ic.SlotByIndex(S10_main.slotindex_serverid)
        End Get
    End Property
    Public ReadOnly Property saptcode As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_saptcode)
        End Get
    End Property
    Public ReadOnly Property sapuserlogon As NormeLor.Slot
        Get
            ' sapuserlogon is separate from rfcuser. Writing one through this wrapper leaves the
            ' other as it was.
            Return ic.SlotByIndex(S10_main.slotindex_sapuserlogon)
        End Get
    End Property
    Public ReadOnly Property devreadonly As NormeLor.Slot
        Get
            ' devreadonly, devlanguages and devassembly each read their own index. Nothing here
            ' enforces read-only behaviour, because this getter returns a slot the caller can
            ' write through, like every other property.
            Return ic.SlotByIndex(S10_main.slotindex_devreadonly)
        End Get
    End Property
    Public ReadOnly Property devlanguages As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_devlanguages)
        End Get
    End Property
    Public ReadOnly Property devassembly As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_devassembly)
        End Get
    End Property
    ''' <summary>
    ''' uicommand and uicommandnumber are two separate slots, each reached through its own index.
    ''' </summary>
    Public ReadOnly Property uicommand As NormeLor.Slot
        Get
            ' Reading this property only calls SlotByIndex. Nothing in the getter resets the slot
            ' or touches uicommandnumber.
            Return ic.SlotByIndex(S10_main.slotindex_uicommand)
        End Get
    End Property
    Public ReadOnly Property uicommandnumber As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_uicommandnumber)
        End Get
    End Property
    Public ReadOnly Property tabid As NormeLor.Slot
        Get
            ' tabid, foldername and source each have their own index. Nothing here checks them
            ' against one another.
            Return ic.SlotByIndex(S10_main.slotindex_tabid)
        End Get
    End Property
    Public ReadOnly Property foldername As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_foldername)
        End Get
    End Property
    Public ReadOnly Property source As NormeLor.Slot
        Get
            ' source is a single slot. It is not tied to the numbered texts, edit or view members
            ' below.
            Return ic.SlotByIndex(S10_main.slotindex_source)
        End Get
    End Property
    ''' <summary>
    ''' edit1 to edit14, view1 to view14 and texts1 to texts14 form three fixed families of
    ''' fourteen. Like the database sets, they have no indexed access. A fifteenth member needs a
    ''' new index in S10_main and a new property in each family that should have one.
    ''' </summary>
    Public ReadOnly Property edit1 As NormeLor.Slot
        Get
            ' For member n of a family, the getter reads the field with the same family and
            ' number; for example, edit5 reads slotindex_edit5. A mismatched number still compiles
            ' and returns the wrong member.
            Return ic.SlotByIndex(S10_main.slotindex_edit1)
        End Get
    End Property
    Public ReadOnly Property edit2 As NormeLor.Slot
        Get
            ' For example, if slotindex_edit1 and slotindex_edit2 are both still 0, edit1 and
            ' edit2 return the same slot. So does every other unresolved member.
            Return ic.SlotByIndex(S10_main.slotindex_edit2)
        End Get
    End Property
    Public ReadOnly Property edit3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit3)
        End Get
    End Property
    Public ReadOnly Property edit4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit4)
        End Get
    End Property
    Public ReadOnly Property edit5 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit5)
        End Get
    End Property
    Public ReadOnly Property edit6 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit6)
        End Get
    End Property
    Public ReadOnly Property edit7 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit7)
        End Get
    End Property
    Public ReadOnly Property edit8 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit8)
        End Get
    End Property
    Public ReadOnly Property edit9 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit9)
        End Get
    End Property
    Public ReadOnly Property edit10 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit10)
        End Get
    End Property
    Public ReadOnly Property edit11 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit11)
        End Get
    End Property
    Public ReadOnly Property edit12 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit12)
        End Get
    End Property
    Public ReadOnly Property edit13 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_edit13)
        End Get
    End Property
    Public ReadOnly Property edit14 As NormeLor.Slot
        Get
            ' edit14 is the last edit member. There is no edit15, so code that walks the family
            ' must stop at 14.
            Return ic.SlotByIndex(S10_main.slotindex_edit14)
        End Get
    End Property
    Public ReadOnly Property view1 As NormeLor.Slot
        Get
            ' The view family starts here with the same numbering as edit. view3 and edit3 are
            ' still separate slots with separate indices, so setting one leaves the other as it
            ' was.
            Return ic.SlotByIndex(S10_main.slotindex_view1)
        End Get
    End Property
    Public ReadOnly Property view2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view2)
        End Get
    End Property
    Public ReadOnly Property view3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view3)
        End Get
    End Property
    Public ReadOnly Property view4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view4)
        End Get
    End Property
    Public ReadOnly Property view5 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view5)
        End Get
    End Property
    Public ReadOnly Property view6 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view6)
        End Get
    End Property
    Public ReadOnly Property view7 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view7)
        End Get
    End Property
    Public ReadOnly Property view8 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view8)
        End Get
    End Property
    Public ReadOnly Property view9 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view9)
        End Get
    End Property
    Public ReadOnly Property view10 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view10)
        End Get
    End Property
    Public ReadOnly Property view11 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view11)
        End Get
    End Property
    Public ReadOnly Property view12 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view12)
        End Get
    End Property
    Public ReadOnly Property view13 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_view13)
        End Get
    End Property
    Public ReadOnly Property view14 As NormeLor.Slot
        Get
            ' view14 ends the view family, which stops at fourteen like edit.
            Return ic.SlotByIndex(S10_main.slotindex_view14)
        End Get
    End Property
    Public ReadOnly Property texts1 As NormeLor.Slot
        Get
            ' The texts family starts here. texts1 matches edit1 and view1 only in its number;
            ' nothing in this wrapper links the three.
            Return ic.SlotByIndex(S10_main.slotindex_texts1)
        End Get
    End Property
    Public ReadOnly Property texts2 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts2)
        End Get
    End Property
    Public ReadOnly Property texts3 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts3)
        End Get
    End Property
    Public ReadOnly Property texts4 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts4)
        End Get
    End Property
    Public ReadOnly Property texts5 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts5)
        End Get
    End Property
    Public ReadOnly Property texts6 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts6)
        End Get
    End Property
    Public ReadOnly Property texts7 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts7)
        End Get
    End Property
    Public ReadOnly Property texts8 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts8)
        End Get
    End Property
    Public ReadOnly Property texts9 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts9)
        End Get
    End Property
    Public ReadOnly Property texts10 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts10)
        End Get
    End Property
    Public ReadOnly Property texts11 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts11)
        End Get
    End Property
    Public ReadOnly Property texts12 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts12)
        End Get
    End Property
    Public ReadOnly Property texts13 As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_texts13)
        End Get
    End Property
    Public ReadOnly Property texts14 As NormeLor.Slot
        Get
            ' texts14 is the last texts member, so walking the family stops here.
            Return ic.SlotByIndex(S10_main.slotindex_texts14)
        End Get
    End Property
    ''' <summary>
    ''' The dbtabname, rfcname and ddtabname groups each keep their own prefix slot. Setting
    ''' dbprefix does not set rfcprefix or ddprefix.
    ''' </summary>
    Public ReadOnly Property dbtabname As NormeLor.Slot
        Get
            ' dbtabname and dbclsname are separate slots. This getter does not derive one from the
            ' other, so both must be set when both are needed.
            Return ic.SlotByIndex(S10_main.slotindex_dbtabname)
        End Get
    End Property
    Public ReadOnly Property dbclsname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_dbclsname)
        End Get
    End Property
    Public ReadOnly Property dbprefix As NormeLor.Slot
        Get
            ' dbprefix is not applied to dbtabname here. The two values stay apart until a caller
            ' combines them.
            Return ic.SlotByIndex(S10_main.slotindex_dbprefix)
        End Get
    End Property
    Public ReadOnly Property rfcname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_rfcname)
        End Get
    End Property
    Public ReadOnly Property rfchull As NormeLor.Slot
        Get
            ' rfcname and rfchull are two separate indices. Neither is filled from the other by
            ' this wrapper.
            Return ic.SlotByIndex(S10_main.slotindex_rfchull)
        End Get
    End Property
    Public ReadOnly Property rfcprefix As NormeLor.Slot
        Get
            ' rfcprefix is its own slot, so a value left in dbprefix or ddprefix never reaches it.
            Return ic.SlotByIndex(S10_main.slotindex_rfcprefix)
        End Get
    End Property
    Public ReadOnly Property ddtabname As NormeLor.Slot
        Get
            ' The dd group has four slots (ddtabname, ddclsname, ddhull, ddprefix), while the db
            ' and rfc groups have three each. Keep this in mind when editing the groups side by
            ' side.
            Return ic.SlotByIndex(S10_main.slotindex_ddtabname)
        End Get
    End Property
    Public ReadOnly Property ddclsname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_ddclsname)
        End Get
    End Property
    Public ReadOnly Property ddhull As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_ddhull)
        End Get
    End Property
    Public ReadOnly Property ddprefix As NormeLor.Slot
        Get
            ' ddprefix is independent of dbprefix and rfcprefix, as the other two prefixes are.
            Return ic.SlotByIndex(S10_main.slotindex_ddprefix)
        End Get
    End Property
    ''' <summary>
    ''' None of the stat_ values is computed here. The average slots hold whatever the runtime
    ''' object stores and are not derived from the totals in this class.
    ''' </summary>
    Public ReadOnly Property stat_steps As NormeLor.Slot
        Get
            ' Each statistics slot is returned as it is. Reading this getter does not update a
            ' counter or start a measurement.
            Return ic.SlotByIndex(S10_main.slotindex_stat_steps)
        End Get
    End Property
    Public ReadOnly Property stat_sessioncount As NormeLor.Slot
        Get
            ' stat_sessioncount is separate from the sessions slot further down. Neither is
            ' computed from the other here.
            Return ic.SlotByIndex(S10_main.slotindex_stat_sessioncount)
        End Get
    End Property
    Public ReadOnly Property stat_runtime As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_runtime)
        End Get
    End Property
    Public ReadOnly Property stat_inbytes As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_inbytes)
        End Get
    End Property
    Public ReadOnly Property stat_outbytes As NormeLor.Slot
        Get
            ' stat_inbytes and stat_outbytes are separate slots. Nothing here adds them or keeps
            ' them in step.
            Return ic.SlotByIndex(S10_main.slotindex_stat_outbytes)
        End Get
    End Property
    Public ReadOnly Property stat_avgruntime As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_avgruntime)
        End Get
    End Property
    Public ReadOnly Property stat_totalmemory As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_totalmemory)
        End Get
    End Property
    Public ReadOnly Property stat_avgmemory As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_avgmemory)
        End Get
    End Property
    Public ReadOnly Property stat_avginbytes As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_avginbytes)
        End Get
    End Property
    Public ReadOnly Property stat_avgoutbytes As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_stat_avgoutbytes)
        End Get
    End Property
    ''' <summary>
    ''' The three trace slots are independent of one another, each with its own index.
    ''' </summary>
    Public ReadOnly Property trace_sql As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_trace_sql)
        End Get
    End Property
    Public ReadOnly Property trace_application As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_trace_application)
        End Get
    End Property
    Public ReadOnly Property trace_user As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_trace_user)
        End Get
    End Property
    ''' <summary>
    ''' The new* slots sit apart from project, so filling them in does not change the current
    ''' project slot.
    ''' </summary>
    Public ReadOnly Property newproject As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_newproject)
        End Get
    End Property
    Public ReadOnly Property newprojectpath As NormeLor.Slot
        Get
            ' newprojectpath is separate from userpath and targetpath. A path written here does
            ' not change those slots.
            Return ic.SlotByIndex(S10_main.slotindex_newprojectpath)
        End Get
    End Property
    Public ReadOnly Property newclassname As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_newclassname)
        End Get
    End Property
    Public ReadOnly Property newassemblyname As NormeLor.Slot
        Get
            ' newassemblyname is separate from devassembly. Filling one does not update the other
            ' through this wrapper.
            Return ic.SlotByIndex(S10_main.slotindex_newassemblyname)
        End Get
    End Property
    Public ReadOnly Property projectversion As NormeLor.Slot
        Get
            ' projectversion and developmentversion are separate slots. Nothing here compares or
            ' orders them.
            Return ic.SlotByIndex(S10_main.slotindex_projectversion)
        End Get
    End Property
    Public ReadOnly Property developmentversion As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_developmentversion)
        End Get
    End Property
    Public ReadOnly Property vfi As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_vfi)
        End Get
    End Property
    Public ReadOnly Property prof As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_prof)
        End Get
    End Property
    Public ReadOnly Property newtview As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_newtview)
        End Get
    End Property
    Public ReadOnly Property sfolder As NormeLor.Slot
        Get
            ' sfolder and shfolder read two different indices despite their similar names. Keep
            ' them apart when editing.
            Return ic.SlotByIndex(S10_main.slotindex_sfolder)
        End Get
    End Property
    Public ReadOnly Property shfolder As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_shfolder)
        End Get
    End Property
    Public ReadOnly Property testenv As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_testenv)
        End Get
    End Property
    Public ReadOnly Property transport As NormeLor.Slot
        Get
            ' transport is separate from menu_transport further down. Reading or writing one never
            ' touches the other.
            Return ic.SlotByIndex(S10_main.slotindex_transport)
        End Get
    End Property
    ''' <summary>
    ''' editors and views are single slots. They are distinct from the numbered edit and view
    ''' members above.
    ''' </summary>
    Public ReadOnly Property editors As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_editors)
        End Get
    End Property
    Public ReadOnly Property views As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_views)
        End Get
    End Property
    Public ReadOnly Property log As NormeLor.Slot
        Get
            ' log is a single slot with its own index. It is not tied to the trace slots above.
            Return ic.SlotByIndex(S10_main.slotindex_log)
        End Get
    End Property
    Public ReadOnly Property sessions As NormeLor.Slot
        Get
            ' sessions and stat_sessioncount read different indices. Neither is derived from the
            ' other here.
            Return ic.SlotByIndex(S10_main.slotindex_sessions)
        End Get
    End Property
    Public ReadOnly Property tv As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_tv)
        End Get
    End Property
    Public ReadOnly Property selfo As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_selfo)
        End Get
    End Property
    Public ReadOnly Property classattributes As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_classattributes)
        End Get
    End Property
    Public ReadOnly Property tree As NormeLor.Slot
        Get
            ' tree and tv read different indices, and neither is derived from the other here.
            Return ic.SlotByIndex(S10_main.slotindex_tree)
        End Get
    End Property
    ''' <summary>
    ''' There is one slot per menu. Adding a menu needs a matching index in S10_main and a property
    ''' here.
    ''' </summary>
    Public ReadOnly Property menu_project As NormeLor.Slot
        Get
            ' menu_project is separate from project. The menu slot and the current project slot
            ' each have their own index.
            Return ic.SlotByIndex(S10_main.slotindex_menu_project)
        End Get
    End Property
    Public ReadOnly Property menu_class As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_menu_class)
        End Get
    End Property
    Public ReadOnly Property menu_view As NormeLor.Slot
        Get
            ' menu_view is not the same slot as views or any numbered view member.
            Return ic.SlotByIndex(S10_main.slotindex_menu_view)
        End Get
    End Property
    Public ReadOnly Property menu_tools As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_menu_tools)
        End Get
    End Property
    Public ReadOnly Property menu_runtime As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_menu_runtime)
        End Get
    End Property
    Public ReadOnly Property menu_help As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_menu_help)
        End Get
    End Property
    Public ReadOnly Property menu_tutorials As NormeLor.Slot
        Get
            Return ic.SlotByIndex(S10_main.slotindex_menu_tutorials)
        End Get
    End Property
    Public ReadOnly Property menu_transport As NormeLor.Slot
        Get
            ' menu_transport is the last getter. A new one follows the same pattern: one shared
            ' index field in S10_main and one property calling SlotByIndex on ic.
            Return ic.SlotByIndex(S10_main.slotindex_menu_transport)
        End Get
    End Property
End Class
