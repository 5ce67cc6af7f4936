Imports NormeLor

''' <summary>
''' S10_Slots_clist
'''Class for convenient access to S10 Slots
''' </summary>
Public Class S10_Slots_clist
    ''' <summary>
    ''' Every getter below reads a Shared position from S10_clist, not from this object. S10_clist's
    ''' positions must therefore be resolved before any getter is used; until then each is 0 and
    ''' every getter addresses position 0.
    ''' </summary>
    Public ic As SmaragdObject
    ''' <summary>
    ''' myic is stored without a check. Each getter calls SlotByIndex on it only when the getter
    ''' runs.
    ''' </summary>
    Public Sub New(myic As SmaragdObject)
        ' ic is a Public field, so outside code can replace it after construction. Every getter
        ' reads ic at the moment it runs, so replacing it points all of them at the new object at
        ' once, with the same positions as before.
        ic = myic
    End Sub
	''' <summary>
	''' Inside Get, assigning to the property's own name sets the value returned when the block
	''' ends, as Visual Basic allows. No other step runs, so id yields exactly what SlotByIndex
	''' gives for its position.
	''' </summary>
	Public ReadOnly Property id As Slot
		Get
			 ' The result is not stored in this object. Reading id twice makes two SlotByIndex
			 ' calls with the same position, so a caller that wants one Slot for several
			 ' operations keeps it in a local variable.
			 id = ic.SlotByIndex(S10_clist.slotindex_id)
		End Get
	End Property
	''' <summary>
	''' Each getter pairs its name with a position named slotindex_ plus the same name, for example
	''' title with slotindex_title. The pairing is written out by hand, so the compiler cannot catch
	''' a getter that points at another slot's position.
	''' </summary>
	Public ReadOnly Property title As Slot
		Get
			 ' If this line were copied for a new getter and the position left unchanged, both
			 ' getters would return the slot at slotindex_title. Compare the property name with
			 ' the position name when adding one.
			 title = ic.SlotByIndex(S10_clist.slotindex_title)
		End Get
	End Property
	Public ReadOnly Property authorization As Slot
		Get
			 authorization = ic.SlotByIndex(S10_clist.slotindex_authorization)
		End Get
	End Property
	Public ReadOnly Property cuser As Slot
		Get
			 cuser = ic.SlotByIndex(S10_clist.slotindex_cuser)
		End Get
	End Property
	''' <summary>
	''' Bracketed because CDate is a Visual Basic keyword. The brackets let the property keep the
	''' slot's name.
	''' </summary>
	Public ReadOnly Property [cdate] As Slot
		Get
			 ' The return assignment needs the brackets too. Written bare, cdate would be read as
			 ' the CDate conversion keyword and this line would not compile.
			 [cdate] = ic.SlotByIndex(S10_clist.slotindex_cdate)
		End Get
	End Property
	Public ReadOnly Property uuser As Slot
		Get
			 uuser = ic.SlotByIndex(S10_clist.slotindex_uuser)
		End Get
	End Property
	Public ReadOnly Property udate As Slot
		Get
			 ' udate, like cdate, hands back a Slot and converts nothing. Reading or converting
			 ' the date it holds is left to the caller and to Slot.
			 udate = ic.SlotByIndex(S10_clist.slotindex_udate)
		End Get
	End Property
	Public ReadOnly Property peruser As Slot
		Get
			 peruser = ic.SlotByIndex(S10_clist.slotindex_peruser)
		End Get
	End Property
	Public ReadOnly Property baseclist As Slot
		Get
			 baseclist = ic.SlotByIndex(S10_clist.slotindex_baseclist)
		End Get
	End Property
	Public ReadOnly Property active As Slot
		Get
			 active = ic.SlotByIndex(S10_clist.slotindex_active)
		End Get
	End Property
	Public ReadOnly Property tileactive As Slot
		Get
			 tileactive = ic.SlotByIndex(S10_clist.slotindex_tileactive)
		End Get
	End Property
	Public ReadOnly Property activeusers As Slot
		Get
			 activeusers = ic.SlotByIndex(S10_clist.slotindex_activeusers)
		End Get
	End Property
	Public ReadOnly Property genrule As Slot
		Get
			 genrule = ic.SlotByIndex(S10_clist.slotindex_genrule)
		End Get
	End Property
	Public ReadOnly Property maxcount As Slot
		Get
			 ' maxcount is typed Slot like every getter here, so nothing in this class checks or
			 ' limits a count. Any range rule for it has to live where the value is read or
			 ' written.
			 maxcount = ic.SlotByIndex(S10_clist.slotindex_maxcount)
		End Get
	End Property
	Public ReadOnly Property comment As Slot
		Get
			 comment = ic.SlotByIndex(S10_clist.slotindex_comment)
		End Get
	End Property
	Public ReadOnly Property bysalesdescending As Slot
		Get
			 bysalesdescending = ic.SlotByIndex(S10_clist.slotindex_bysalesdescending)
		End Get
	End Property
	Public ReadOnly Property addonexitname As Slot
		Get
			 ' addonexitname and addonexitparameters below use two independent positions. Fetching
			 ' one does not fetch or check the other, so a caller that needs both reads each
			 ' getter.
			 addonexitname = ic.SlotByIndex(S10_clist.slotindex_addonexitname)
		End Get
	End Property
	Public ReadOnly Property addonexitparameters As Slot
		Get
			 addonexitparameters = ic.SlotByIndex(S10_clist.slotindex_addonexitparameters)
		End Get
	End Property
	''' <summary>
	''' saleslimit1 to saleslimit4, salesdiff1 and salesdiff2, salesdiffperc1 and salesdiffperc2,
	''' and overdue1 and overdue2 are separate numbered slots, each with its own shared position.
	''' Adding another number needs a new position in S10_clist as well as a getter here.
	''' </summary>
	Public ReadOnly Property saleslimit1 As Slot
		Get
			 ' The digit in saleslimit1 is only part of the name, and no position is computed from
			 ' it. For example, saleslimit2 is not slotindex_saleslimit1 plus one.
			 saleslimit1 = ic.SlotByIndex(S10_clist.slotindex_saleslimit1)
		End Get
	End Property
	Public ReadOnly Property saleslimit2 As Slot
		Get
			 saleslimit2 = ic.SlotByIndex(S10_clist.slotindex_saleslimit2)
		End Get
	End Property
	Public ReadOnly Property saleslimit3 As Slot
		Get
			 saleslimit3 = ic.SlotByIndex(S10_clist.slotindex_saleslimit3)
		End Get
	End Property
	Public ReadOnly Property saleslimit4 As Slot
		Get
			 saleslimit4 = ic.SlotByIndex(S10_clist.slotindex_saleslimit4)
		End Get
	End Property
	Public ReadOnly Property salesdiff1 As Slot
		Get
			 ' salesdiff1 and salesdiffperc1 use separate positions, and nothing here derives one
			 ' from the other.
			 salesdiff1 = ic.SlotByIndex(S10_clist.slotindex_salesdiff1)
		End Get
	End Property
	Public ReadOnly Property salesdiff2 As Slot
		Get
			 salesdiff2 = ic.SlotByIndex(S10_clist.slotindex_salesdiff2)
		End Get
	End Property
	Public ReadOnly Property salesdiffperc1 As Slot
		Get
			 salesdiffperc1 = ic.SlotByIndex(S10_clist.slotindex_salesdiffperc1)
		End Get
	End Property
	Public ReadOnly Property salesdiffperc2 As Slot
		Get
			 salesdiffperc2 = ic.SlotByIndex(S10_clist.slotindex_salesdiffperc2)
		End Get
	End Property
	Public ReadOnly Property overdue1 As Slot
		Get
			 overdue1 = ic.SlotByIndex(S10_clist.slotindex_overdue1)
		End Get
	End Property
	Public ReadOnly Property overdue2 As Slot
		Get
			 overdue2 = ic.SlotByIndex(S10_clist.slotindex_overdue2)
		End Get
	End Property
	''' <summary>
	''' where0 to where9 are ten numbered slots distinct from the clwhere slots further down. The
	''' two groups use separate positions and are not linked here.
	''' </summary>
	Public ReadOnly Property where0 As Slot
		Get
			 ' No getter takes a number. Code that picks a where slot from a variable N must
			 ' choose the property itself, for example with a Select Case over 0 to 9, and an N of
			 ' 10 has no getter.
			 where0 = ic.SlotByIndex(S10_clist.slotindex_where0)
		End Get
	End Property
	Public ReadOnly Property where1 As Slot
		Get
			 where1 = ic.SlotByIndex(S10_clist.slotindex_where1)
		End Get
	End Property
	Public ReadOnly Property where2 As Slot
		Get
			 where2 = ic.SlotByIndex(S10_clist.slotindex_where2)
		End Get
	End Property
	Public ReadOnly Property where3 As Slot
		Get
			 where3 = ic.SlotByIndex(S10_clist.slotindex_where3)
		End Get
	End Property
	Public ReadOnly Property where4 As Slot
		Get
			 where4 = ic.SlotByIndex(S10_clist.slotindex_where4)
		End Get
	End Property
	Public ReadOnly Property where5 As Slot
		Get
			 where5 = ic.SlotByIndex(S10_clist.slotindex_where5)
		End Get
	End Property
	Public ReadOnly Property where6 As Slot
		Get
			 where6 = ic.SlotByIndex(S10_clist.slotindex_where6)
		End Get
	End Property
	Public ReadOnly Property where7 As Slot
		Get
			 where7 = ic.SlotByIndex(S10_clist.slotindex_where7)
		End Get
	End Property
	Public ReadOnly Property where8 As Slot
		Get
			 where8 = ic.SlotByIndex(S10_clist.slotindex_where8)
		End Get
	End Property
	Public ReadOnly Property where9 As Slot
		Get
			 where9 = ic.SlotByIndex(S10_clist.slotindex_where9)
		End Get
	End Property
	Public ReadOnly Property gendate As Slot
		Get
			 ' gendate and gentime are separate slots. This class does not combine them into one
			 ' date-time value.
			 gendate = ic.SlotByIndex(S10_clist.slotindex_gendate)
		End Get
	End Property
	Public ReadOnly Property gentime As Slot
		Get
			 gentime = ic.SlotByIndex(S10_clist.slotindex_gentime)
		End Get
	End Property
	Public ReadOnly Property genuser As Slot
		Get
			 genuser = ic.SlotByIndex(S10_clist.slotindex_genuser)
		End Get
	End Property
	Public ReadOnly Property gencount As Slot
		Get
			 gencount = ic.SlotByIndex(S10_clist.slotindex_gencount)
		End Get
	End Property
	Public ReadOnly Property genruntime As Slot
		Get
			 genruntime = ic.SlotByIndex(S10_clist.slotindex_genruntime)
		End Get
	End Property
	Public ReadOnly Property generror As Slot
		Get
			 ' generror and generror_html read different positions, so a change to one is not
			 ' reflected in what the other returns.
			 generror = ic.SlotByIndex(S10_clist.slotindex_generror)
		End Get
	End Property
	Public ReadOnly Property ufilename As Slot
		Get
			 ufilename = ic.SlotByIndex(S10_clist.slotindex_ufilename)
		End Get
	End Property
	''' <summary>
	''' Grouped by number: clattrN is listed with clwhereN and clwhere10N for N from 0 to 9, so
	''' clattr3 sits next to clwhere3 and clwhere103. Keep the three together when adding or
	''' removing a number. The 100 in the name is part of the slot name, not a computed index.
	''' </summary>
	Public ReadOnly Property clattr0 As Slot
		Get
			 clattr0 = ic.SlotByIndex(S10_clist.slotindex_clattr0)
		End Get
	End Property
	Public ReadOnly Property clwhere0 As Slot
		Get
			 clwhere0 = ic.SlotByIndex(S10_clist.slotindex_clwhere0)
		End Get
	End Property
	Public ReadOnly Property clwhere100 As Slot
		Get
			 clwhere100 = ic.SlotByIndex(S10_clist.slotindex_clwhere100)
		End Get
	End Property
	Public ReadOnly Property clattr1 As Slot
		Get
			 clattr1 = ic.SlotByIndex(S10_clist.slotindex_clattr1)
		End Get
	End Property
	Public ReadOnly Property clwhere1 As Slot
		Get
			 clwhere1 = ic.SlotByIndex(S10_clist.slotindex_clwhere1)
		End Get
	End Property
	Public ReadOnly Property clwhere101 As Slot
		Get
			 clwhere101 = ic.SlotByIndex(S10_clist.slotindex_clwhere101)
		End Get
	End Property
	Public ReadOnly Property clattr2 As Slot
		Get
			 clattr2 = ic.SlotByIndex(S10_clist.slotindex_clattr2)
		End Get
	End Property
	Public ReadOnly Property clwhere2 As Slot
		Get
			 clwhere2 = ic.SlotByIndex(S10_clist.slotindex_clwhere2)
		End Get
	End Property
	Public ReadOnly Property clwhere102 As Slot
		Get
			 clwhere102 = ic.SlotByIndex(S10_clist.slotindex_clwhere102)
		End Get
	End Property
	Public ReadOnly Property clattr3 As Slot
		Get
			 clattr3 = ic.SlotByIndex(S10_clist.slotindex_clattr3)
		End Get
	End Property
	Public ReadOnly Property clwhere3 As Slot
		Get
			 clwhere3 = ic.SlotByIndex(S10_clist.slotindex_clwhere3)
		End Get
	End Property
	Public ReadOnly Property clwhere103 As Slot
		Get
			 clwhere103 = ic.SlotByIndex(S10_clist.slotindex_clwhere103)
		End Get
	End Property
	Public ReadOnly Property clattr4 As Slot
		Get
			 clattr4 = ic.SlotByIndex(S10_clist.slotindex_clattr4)
		End Get
	End Property
	Public ReadOnly Property clwhere4 As Slot
		Get
			 clwhere4 = ic.SlotByIndex(S10_clist.slotindex_clwhere4)
		End Get
	End Property
	Public ReadOnly Property clwhere104 As Slot
		Get
			 clwhere104 = ic.SlotByIndex(S10_clist.slotindex_clwhere104)
		End Get
	End Property
	Public ReadOnly Property clattr5 As Slot
		Get
			 clattr5 = ic.SlotByIndex(S10_clist.slotindex_clattr5)
		End Get
	End Property
	Public ReadOnly Property clwhere5 As Slot
		Get
			 clwhere5 = ic.SlotByIndex(S10_clist.slotindex_clwhere5)
		End Get
	End Property
	Public ReadOnly Property clwhere105 As Slot
		Get
			 clwhere105 = ic.SlotByIndex(S10_clist.slotindex_clwhere105)
		End Get
	End Property
	Public ReadOnly Property clattr6 As Slot
		Get
			 clattr6 = ic.SlotByIndex(S10_clist.slotindex_clattr6)
		End Get
	End Property
	Public ReadOnly Property clwhere6 As Slot
		Get
			 clwhere6 = ic.SlotByIndex(S10_clist.slotindex_clwhere6)
		End Get
	End Property
	Public ReadOnly Property clwhere106 As Slot
		Get
			 clwhere106 = ic.SlotByIndex(S10_clist.slotindex_clwhere106)
		End Get
	End Property
	Public ReadOnly Property clattr7 As Slot
		Get
			 clattr7 = ic.SlotByIndex(S10_clist.slotindex_clattr7)
		End Get
	End Property
	Public ReadOnly Property clwhere7 As Slot
		Get
			 clwhere7 = ic.SlotByIndex(S10_clist.slotindex_clwhere7)
		End Get
	End Property
	Public ReadOnly Property clwhere107 As Slot
		Get
			 clwhere107 = ic.SlotByIndex(S10_clist.slotindex_clwhere107)
		End Get
	End Property
	Public ReadOnly Property clattr8 As Slot
		Get
			 clattr8 = ic.SlotByIndex(S10_clist.slotindex_clattr8)
		End Get
	End Property
	Public ReadOnly Property clwhere8 As Slot
		Get
			 clwhere8 = ic.SlotByIndex(S10_clist.slotindex_clwhere8)
		End Get
	End Property
	Public ReadOnly Property clwhere108 As Slot
		Get
			 clwhere108 = ic.SlotByIndex(S10_clist.slotindex_clwhere108)
		End Get
	End Property
	Public ReadOnly Property clattr9 As Slot
		Get
			 clattr9 = ic.SlotByIndex(S10_clist.slotindex_clattr9)
		End Get
	End Property
	Public ReadOnly Property clwhere9 As Slot
		Get
			 clwhere9 = ic.SlotByIndex(S10_clist.slotindex_clwhere9)
		End Get
	End Property
	Public ReadOnly Property clwhere109 As Slot
		Get
			 clwhere109 = ic.SlotByIndex(S10_clist.slotindex_clwhere109)
		End Get
	End Property
	Public ReadOnly Property status As Slot
		Get
			 ' status is fetched like every other getter. This class sets no status and checks no
			 ' value before returning the slot.
			 status = ic.SlotByIndex(S10_clist.slotindex_status)
		End Get
	End Property
	''' <summary>
	''' The _html, _yesno and _icon slots are listed beside the values they are named after, but
	''' each is a separate slot with its own position. Nothing here keeps them in step with active,
	''' tileactive, peruser or the others.
	''' </summary>
	Public ReadOnly Property active_html As Slot
		Get
			 ' Reading active_html does not touch the active slot. If the two must agree, the code
			 ' that writes them has to update both.
			 active_html = ic.SlotByIndex(S10_clist.slotindex_active_html)
		End Get
	End Property
	Public ReadOnly Property active_html_yesno As Slot
		Get
			 active_html_yesno = ic.SlotByIndex(S10_clist.slotindex_active_html_yesno)
		End Get
	End Property
	Public ReadOnly Property tileactive_html As Slot
		Get
			 tileactive_html = ic.SlotByIndex(S10_clist.slotindex_tileactive_html)
		End Get
	End Property
	Public ReadOnly Property tileactive_html_yesno As Slot
		Get
			 tileactive_html_yesno = ic.SlotByIndex(S10_clist.slotindex_tileactive_html_yesno)
		End Get
	End Property
	Public ReadOnly Property peruser_html_icon As Slot
		Get
			 peruser_html_icon = ic.SlotByIndex(S10_clist.slotindex_peruser_html_icon)
		End Get
	End Property
	Public ReadOnly Property peruser_html_yesno As Slot
		Get
			 peruser_html_yesno = ic.SlotByIndex(S10_clist.slotindex_peruser_html_yesno)
		End Get
	End Property
	Public ReadOnly Property bysalesdescending_html As Slot
		Get
			 bysalesdescending_html = ic.SlotByIndex(S10_clist.slotindex_bysalesdescending_html)
		End Get
	End Property
	Public ReadOnly Property genrule_html As Slot
		Get
			 genrule_html = ic.SlotByIndex(S10_clist.slotindex_genrule_html)
		End Get
	End Property
	Public ReadOnly Property authorization_html As Slot
		Get
			 authorization_html = ic.SlotByIndex(S10_clist.slotindex_authorization_html)
		End Get
	End Property
	Public ReadOnly Property classification_html As Slot
		Get
			 classification_html = ic.SlotByIndex(S10_clist.slotindex_classification_html)
		End Get
	End Property
	Public ReadOnly Property generror_html As Slot
		Get
			 generror_html = ic.SlotByIndex(S10_clist.slotindex_generror_html)
		End Get
	End Property
	Public ReadOnly Property where_html As Slot
		Get
			 ' where_html is a single getter with one position. There is no numbered where_html
			 ' for where0 to where9.
			 where_html = ic.SlotByIndex(S10_clist.slotindex_where_html)
		End Get
	End Property
	''' <summary>
	''' dropdown_baseclist and baseclist_html are separate from baseclist above, and each has its
	''' own slot.
	''' </summary>
	Public ReadOnly Property dropdown_baseclist As Slot
		Get
			 dropdown_baseclist = ic.SlotByIndex(S10_clist.slotindex_dropdown_baseclist)
		End Get
	End Property
	Public ReadOnly Property baseclist_html As Slot
		Get
			 baseclist_html = ic.SlotByIndex(S10_clist.slotindex_baseclist_html)
		End Get
	End Property
	Public ReadOnly Property partners_html As Slot
		Get
			 partners_html = ic.SlotByIndex(S10_clist.slotindex_partners_html)
		End Get
	End Property
	Public ReadOnly Property customerlist_sort As Slot
		Get
			 ' customerlist_sort and customerlist use separate positions, and this getter applies
			 ' no sorting itself.
			 customerlist_sort = ic.SlotByIndex(S10_clist.slotindex_customerlist_sort)
		End Get
	End Property
	Public ReadOnly Property titles As Slot
		Get
			 ' titles differs from title only by the trailing s, yet reads a different position.
			 ' Mixing them up still compiles and quietly returns the other slot.
			 titles = ic.SlotByIndex(S10_clist.slotindex_titles)
		End Get
	End Property
	Public ReadOnly Property partners As Slot
		Get
			 ' partners and partners_html are separate positions, so fetching one does not fetch
			 ' the other.
			 partners = ic.SlotByIndex(S10_clist.slotindex_partners)
		End Get
	End Property
	''' <summary>
	''' These rfc_input and rfc_output getters use S10_clist positions. They are distinct from the
	''' same-named folders on S10_clistadmin.
	''' </summary>
	Public ReadOnly Property rfc_input As Slot
		Get
			 rfc_input = ic.SlotByIndex(S10_clist.slotindex_rfc_input)
		End Get
	End Property
	Public ReadOnly Property rfc_output As Slot
		Get
			 rfc_output = ic.SlotByIndex(S10_clist.slotindex_rfc_output)
		End Get
	End Property
	Public ReadOnly Property customerlist As Slot
		Get
			 customerlist = ic.SlotByIndex(S10_clist.slotindex_customerlist)
		End Get
	End Property
	Public ReadOnly Property mys10cis As Slot
		Get
			 ' mys10cis follows the same pattern as every getter above, and its name matches
			 ' slotindex_mys10cis exactly as written.
			 mys10cis = ic.SlotByIndex(S10_clist.slotindex_mys10cis)
		End Get
	End Property
End Class
