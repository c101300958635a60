''' <summary>
''' Builds a fixed table of 91 structure definitions, indexed 0 to 90, once in the shared
''' constructor. Each entry carries three integers: s_len, max_ripet and num_campi. Item is the only
''' way in: it returns the entry at the given index. No code here changes the table after
''' initialization, and entries that are never given non-zero values stay all zero.
''' </summary>
Public NotInheritable Class CfgStructure
	''' <summary>
	''' New StructDef(90) {} declares the upper bound, not the length, so the array has 91 slots;
	''' indices 0 to 90 are the only valid keys for Item.
	''' </summary>
	Private Shared _structDefs() As StructDef = New StructDef(90) {}
	''' <summary>
	''' The runtime runs a shared constructor once, before the first access to Item, so every entry
	''' is filled before any caller reads it. Fields are written straight onto array elements with
	''' no New, which works only if StructDef is a value type; a class would leave each element as
	''' Nothing.
	''' </summary>
	Shared Sub New()
		' Each entry is set with the same three assignments in the same order: s_len, max_ripet,
		' num_campi.
		_structDefs(0).s_len = 36
		_structDefs(0).max_ripet = 1
		_structDefs(0).num_campi = 4

		' Entry 1 and entry 17 carry the identical triple 128, 4096, 1.
		_structDefs(1).s_len = 128
		_structDefs(1).max_ripet = 4096
		_structDefs(1).num_campi = 1

		_structDefs(2).s_len = 118
		_structDefs(2).max_ripet = 100
		_structDefs(2).num_campi = 41

		_structDefs(3).s_len = 260
		_structDefs(3).max_ripet = 2
		_structDefs(3).num_campi = 9

		_structDefs(4).s_len = 158
		_structDefs(4).max_ripet = 2
		_structDefs(4).num_campi = 13

		' Indices 5 to 11, 13, 16, 18, 31, 32, 80 and 89 are all set to zero. Item returns an
		' all-zero definition for them rather than failing, so a caller cannot tell them apart
		' from an uninitialized slot.
		_structDefs(5).s_len = 0
		_structDefs(5).max_ripet = 0
		_structDefs(5).num_campi = 0

		_structDefs(6).s_len = 0
		_structDefs(6).max_ripet = 0
		_structDefs(6).num_campi = 0

		_structDefs(7).s_len = 0
		_structDefs(7).max_ripet = 0
		_structDefs(7).num_campi = 0

		_structDefs(8).s_len = 0
		_structDefs(8).max_ripet = 0
		_structDefs(8).num_campi = 0

		_structDefs(9).s_len = 0
		_structDefs(9).max_ripet = 0
		_structDefs(9).num_campi = 0

		_structDefs(10).s_len = 0
		_structDefs(10).max_ripet = 0
		_structDefs(10).num_campi = 0

		_structDefs(11).s_len = 0
		_structDefs(11).max_ripet = 0
		_structDefs(11).num_campi = 0

		' Here num_campi (8) is larger than s_len (4); no code in this class checks any relation
		' between the three values.
		_structDefs(12).s_len = 4
		_structDefs(12).max_ripet = 1
		_structDefs(12).num_campi = 8

		_structDefs(13).s_len = 0
		_structDefs(13).max_ripet = 0
		_structDefs(13).num_campi = 0

		_structDefs(14).s_len = 38
		_structDefs(14).max_ripet = 1
		_structDefs(14).num_campi = 2

		_structDefs(15).s_len = 40
		_structDefs(15).max_ripet = 2
		_structDefs(15).num_campi = 3

		_structDefs(16).s_len = 0
		_structDefs(16).max_ripet = 0
		_structDefs(16).num_campi = 0

		_structDefs(17).s_len = 128
		_structDefs(17).max_ripet = 4096
		_structDefs(17).num_campi = 1

		_structDefs(18).s_len = 0
		_structDefs(18).max_ripet = 0
		_structDefs(18).num_campi = 0

		_structDefs(19).s_len = 24
		_structDefs(19).max_ripet = 400
		_structDefs(19).num_campi = 4

		_structDefs(20).s_len = 5
		_structDefs(20).max_ripet = 1
		_structDefs(20).num_campi = 11

		' Entry 21 has the largest max_ripet in the table, 24576.
		_structDefs(21).s_len = 128
		_structDefs(21).max_ripet = 24576
		_structDefs(21).num_campi = 1

		_structDefs(22).s_len = 64
		_structDefs(22).max_ripet = 1
		_structDefs(22).num_campi = 2

		_structDefs(23).s_len = 3
		_structDefs(23).max_ripet = 1
		_structDefs(23).num_campi = 3

		' Entry 24 has the largest s_len in the table, 24576, paired with a max_ripet of only 10.
		_structDefs(24).s_len = 24576
		_structDefs(24).max_ripet = 10
		_structDefs(24).num_campi = 3

		' Entries 25 to 29 share the triple 128, 192, 0; entries 82 to 86 repeat it. Their
		' num_campi is zero even though s_len is not.
		_structDefs(25).s_len = 128
		_structDefs(25).max_ripet = 192
		_structDefs(25).num_campi = 0

		_structDefs(26).s_len = 128
		_structDefs(26).max_ripet = 192
		_structDefs(26).num_campi = 0

		_structDefs(27).s_len = 128
		_structDefs(27).max_ripet = 192
		_structDefs(27).num_campi = 0

		_structDefs(28).s_len = 128
		_structDefs(28).max_ripet = 192
		_structDefs(28).num_campi = 0

		_structDefs(29).s_len = 128
		_structDefs(29).max_ripet = 192
		_structDefs(29).num_campi = 0

		' From here on, most entries have non-zero values; the zero gaps left are 31, 32, 80 and
		' 89.
		_structDefs(30).s_len = 48
		_structDefs(30).max_ripet = 146
		_structDefs(30).num_campi = 42

		_structDefs(31).s_len = 0
		_structDefs(31).max_ripet = 0
		_structDefs(31).num_campi = 0

		_structDefs(32).s_len = 0
		_structDefs(32).max_ripet = 0
		_structDefs(32).num_campi = 0

		_structDefs(33).s_len = 199
		_structDefs(33).max_ripet = 1
		_structDefs(33).num_campi = 28

		_structDefs(34).s_len = 34
		_structDefs(34).max_ripet = 3926
		_structDefs(34).num_campi = 11

		_structDefs(35).s_len = 58
		_structDefs(35).max_ripet = 128
		_structDefs(35).num_campi = 25

		_structDefs(36).s_len = 10
		_structDefs(36).max_ripet = 64
		_structDefs(36).num_campi = 4

		_structDefs(37).s_len = 42
		_structDefs(37).max_ripet = 20
		_structDefs(37).num_campi = 10

		_structDefs(38).s_len = 54
		_structDefs(38).max_ripet = 64
		_structDefs(38).num_campi = 3

		_structDefs(39).s_len = 44
		_structDefs(39).max_ripet = 128
		_structDefs(39).num_campi = 11

		_structDefs(40).s_len = 20
		_structDefs(40).max_ripet = 1
		_structDefs(40).num_campi = 10

		_structDefs(41).s_len = 129
		_structDefs(41).max_ripet = 1
		_structDefs(41).num_campi = 1

		' Entries 42 and 43, like 69, 70 and 75 below, have a non-zero s_len but num_campi of
		' zero, so a zero num_campi alone does not mark an unused slot.
		_structDefs(42).s_len = 128
		_structDefs(42).max_ripet = 16384
		_structDefs(42).num_campi = 0

		_structDefs(43).s_len = 14
		_structDefs(43).max_ripet = 2048
		_structDefs(43).num_campi = 0

		_structDefs(44).s_len = 9
		_structDefs(44).max_ripet = 1
		_structDefs(44).num_campi = 4

		_structDefs(45).s_len = 15
		_structDefs(45).max_ripet = 128
		_structDefs(45).num_campi = 28

		_structDefs(46).s_len = 24
		_structDefs(46).max_ripet = 20
		_structDefs(46).num_campi = 9

		_structDefs(47).s_len = 3
		_structDefs(47).max_ripet = 64
		_structDefs(47).num_campi = 2

		_structDefs(48).s_len = 8
		_structDefs(48).max_ripet = 146
		_structDefs(48).num_campi = 8

		_structDefs(49).s_len = 8
		_structDefs(49).max_ripet = 128
		_structDefs(49).num_campi = 1

		_structDefs(50).s_len = 40
		_structDefs(50).max_ripet = 128
		_structDefs(50).num_campi = 11

		_structDefs(51).s_len = 4
		_structDefs(51).max_ripet = 1
		_structDefs(51).num_campi = 1

		_structDefs(52).s_len = 338
		_structDefs(52).max_ripet = 21
		_structDefs(52).num_campi = 41

		_structDefs(53).s_len = 40
		_structDefs(53).max_ripet = 128
		_structDefs(53).num_campi = 11

		_structDefs(54).s_len = 6
		_structDefs(54).max_ripet = 128
		_structDefs(54).num_campi = 1

		_structDefs(55).s_len = 7
		_structDefs(55).max_ripet = 128
		_structDefs(55).num_campi = 10

		_structDefs(56).s_len = 21
		_structDefs(56).max_ripet = 20
		_structDefs(56).num_campi = 12

		_structDefs(57).s_len = 2
		_structDefs(57).max_ripet = 1
		_structDefs(57).num_campi = 11

		_structDefs(58).s_len = 2
		_structDefs(58).max_ripet = 32
		_structDefs(58).num_campi = 1

		_structDefs(59).s_len = 278
		_structDefs(59).max_ripet = 1
		_structDefs(59).num_campi = 27

		_structDefs(60).s_len = 168
		_structDefs(60).max_ripet = 1
		_structDefs(60).num_campi = 24

		_structDefs(61).s_len = 8
		_structDefs(61).max_ripet = 2
		_structDefs(61).num_campi = 9

		_structDefs(62).s_len = 2
		_structDefs(62).max_ripet = 146
		_structDefs(62).num_campi = 1

		_structDefs(63).s_len = 22
		_structDefs(63).max_ripet = 1
		_structDefs(63).num_campi = 4

		_structDefs(64).s_len = 7
		_structDefs(64).max_ripet = 1
		_structDefs(64).num_campi = 12

		_structDefs(65).s_len = 3
		_structDefs(65).max_ripet = 1
		_structDefs(65).num_campi = 2

		_structDefs(66).s_len = 5
		_structDefs(66).max_ripet = 20
		_structDefs(66).num_campi = 7

		_structDefs(67).s_len = 60
		_structDefs(67).max_ripet = 1
		_structDefs(67).num_campi = 25

		_structDefs(68).s_len = 146
		_structDefs(68).max_ripet = 1
		_structDefs(68).num_campi = 45

		' Entries 69 and 70 are identical: 4, 1, 0.
		_structDefs(69).s_len = 4
		_structDefs(69).max_ripet = 1
		_structDefs(69).num_campi = 0

		_structDefs(70).s_len = 4
		_structDefs(70).max_ripet = 1
		_structDefs(70).num_campi = 0

		_structDefs(71).s_len = 43
		_structDefs(71).max_ripet = 1
		_structDefs(71).num_campi = 20

		_structDefs(72).s_len = 5
		_structDefs(72).max_ripet = 20
		_structDefs(72).num_campi = 5

		_structDefs(73).s_len = 5
		_structDefs(73).max_ripet = 20
		_structDefs(73).num_campi = 4

		_structDefs(74).s_len = 59
		_structDefs(74).max_ripet = 1
		_structDefs(74).num_campi = 12

		_structDefs(75).s_len = 128
		_structDefs(75).max_ripet = 32
		_structDefs(75).num_campi = 0

		_structDefs(76).s_len = 257
		_structDefs(76).max_ripet = 1
		_structDefs(76).num_campi = 3

		_structDefs(77).s_len = 12
		_structDefs(77).max_ripet = 146
		_structDefs(77).num_campi = 6

		_structDefs(78).s_len = 32
		_structDefs(78).max_ripet = 4
		_structDefs(78).num_campi = 1

		_structDefs(79).s_len = 36
		_structDefs(79).max_ripet = 16
		_structDefs(79).num_campi = 2

		_structDefs(80).s_len = 0
		_structDefs(80).max_ripet = 0
		_structDefs(80).num_campi = 0

		_structDefs(81).s_len = 43
		_structDefs(81).max_ripet = 86
		_structDefs(81).num_campi = 16

		' Second run of the 128, 192, 0 triple, matching entries 25 to 29.
		_structDefs(82).s_len = 128
		_structDefs(82).max_ripet = 192
		_structDefs(82).num_campi = 0

		_structDefs(83).s_len = 128
		_structDefs(83).max_ripet = 192
		_structDefs(83).num_campi = 0

		_structDefs(84).s_len = 128
		_structDefs(84).max_ripet = 192
		_structDefs(84).num_campi = 0

		_structDefs(85).s_len = 128
		_structDefs(85).max_ripet = 192
		_structDefs(85).num_campi = 0

		_structDefs(86).s_len = 128
		_structDefs(86).max_ripet = 192
		_structDefs(86).num_campi = 0

		_structDefs(87).s_len = 224
		_structDefs(87).max_ripet = 20
		_structDefs(87).num_campi = 7

		_structDefs(88).s_len = 20
		_structDefs(88).max_ripet = 86
		_structDefs(88).num_campi = 21

		_structDefs(89).s_len = 0
		_structDefs(89).max_ripet = 0
		_structDefs(89).num_campi = 0

		' Entry 90 is the last slot the array bound allows; adding entry 91 requires raising the
		' bound in the declaration above, or this line would throw at type initialization.
		_structDefs(90).s_len = 8
		_structDefs(90).max_ripet = 1
		_structDefs(90).num_campi = 1
	End Sub

  ''' <summary>
  ''' This is a Shared, non-default property, so callers write CfgStructure.Item(n). An index below
  ''' 0 or above 90 throws IndexOutOfRangeException from the array access, with no range check of
  ''' its own.
  ''' </summary>
  Public Shared ReadOnly Property Item(ByVal index As Integer) As StructDef
    Get
      Return _structDefs(index)
    End Get
  End Property

End Class
