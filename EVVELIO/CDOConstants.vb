''' <summary>
''' Module CDOConstants holds three kinds of value: 32-bit tags (CdoPR_*, PR_*), named-property set
''' ids with hex ids kept as Strings, and 16-bit type codes (PT_*). Module members are reachable
''' without qualification, which is how GetPropId uses them. A new constant with the same name as
''' another member in scope would make those references ambiguous.
''' </summary>
Module CDOConstants
    ''' <summary>
    ''' Cdoprop1 to Cdoprop7 are GUIDs in dashed registry text form, and GetPropId never uses them.
    ''' It uses CdoPropSetID1 to CdoPropSetID7 instead, which hold the same GUIDs as 16 bytes in
    ''' memory order, with the first 32-bit group byte-reversed. For example,
    ''' "{00062002-0000-0000-C000-000000000046}" becomes "0220060000000000C000000000000046", because
    ''' 00062002 is written as 02 20 06 00. If one list changes, the matching entry in the other
    ''' must change with it.
    ''' </summary>
    Public Const Cdoprop1 As String = "{00062002-0000-0000-C000-000000000046}"
    ''' <summary>
    ''' Cdoprop2 pairs with CdoPropSetID2, because 00062003 written low byte first is 03 20 06 00.
    ''' In the standard GUID layout, the second and third dashed groups are also stored low byte
    ''' first. Every Cdoprop string here has 0000 in both of those groups, so only the first group
    ''' looks changed in the byte-order form. A GUID with non-zero middle groups would need those
    ''' two groups swapped as well.
    ''' </summary>
    Public Const Cdoprop2 As String = "{00062003-0000-0000-C000-000000000046}"
    ''' <summary>
    ''' Cdoprop3 corresponds to CdoPropSetID3, the set that GetPropId joins to each CdoContact_* id
    ''' it returns. Every named contact label therefore depends on this pair, and on the byte-order
    ''' string in particular, staying correct. For example, "FileAs" resolves to
    ''' "{0420060000000000C000000000000046}0x8005".
    ''' </summary>
    Public Const Cdoprop3 As String = "{00062004-0000-0000-C000-000000000046}"
    ''' <summary>
    ''' Cdoprop4 is 00062008, which reverses to 08 20 06 00 and gives CdoPropSetID4 =
    ''' "0820060000000000C000000000000046". GetPropId joins this single set to the Journal billing,
    ''' mileage, companies and contact-names ids, and to the private, flag and two version ids.
    ''' Altering this GUID would therefore change many labels at once.
    ''' </summary>
    Public Const Cdoprop4 As String = "{00062008-0000-0000-C000-000000000046}"
    ''' <summary>
    ''' Cdoprop5 differs from the other six in its first group, 00020329 instead of 000620xx.
    ''' Reversed, this reads 29 03 02 00, so CdoPropSetID5 starts with "29030200" rather than the
    ''' "xx200600" pattern the other set ids share. GetPropId never joins this set to an id. Its
    ''' only related output is the bare name in CdoPR_Categories.
    ''' </summary>
    Public Const Cdoprop5 As String = "{00020329-0000-0000-C000-000000000046}"
    ''' <summary>
    ''' Cdoprop6 is 0006200E, which reverses to 0E 20 06 00. The hex letter keeps its upper case in
    ''' CdoPropSetID6, just as in the braced registry text. The strings are compared as text, so
    ''' "0e" and "0E" would not be the same characters.
    ''' </summary>
    Public Const Cdoprop6 As String = "{0006200E-0000-0000-C000-000000000046}"
    Public Const Cdoprop7 As String = "{0006200A-0000-0000-C000-000000000046}"


    ''' <summary>
    ''' Each tag packs the property id into the high 16 bits and the value type into the low 16
    ''' bits. For example, CdoPR_BODY = 268435486 = &amp;H1000001E, which is id &amp;H1000 and type
    ''' &amp;H1E (PT_STRING8). Editing one of these numbers can change the value type the store
    ''' hands back, not just which field is read.
    ''' </summary>
    Public Const CdoPR_7BIT_DISPLAY_NAME As Integer = 973013022
    ''' <summary>
    ''' CdoPR_AB_DEFAULT_DIR = 1023803650 = &amp;H3D060102, and CdoPR_AB_DEFAULT_PAB just below is
    ''' 1023869186 = &amp;H3D070102. Both have the PT_BINARY type word and ids one apart, so the two
    ''' tags differ by exactly 65536. A change of one in the id word always moves a tag by 65536,
    ''' while a change in the type word moves it by less than that. This is why tags that share an
    ''' id end up close together in value.
    ''' </summary>
    Public Const CdoPR_AB_DEFAULT_DIR As Integer = 1023803650
    Public Const CdoPR_AB_DEFAULT_PAB As Integer = 1023869186
    Public Const CdoPR_AB_PROVIDER_ID As Integer = 907346178
    Public Const CdoPR_AB_PROVIDERS As Integer = 1023475970
    Public Const CdoPR_AB_SEARCH_PATH As Integer = 1023742210
    Public Const CdoPR_AB_SEARCH_PATH_UPDATE As Integer = 1024524546
    ''' <summary>
    ''' CdoPR_ACCESS = 267649027 = &amp;H0FF40003, which is id &amp;H0FF4 with PT_LONG. Any id below
    ''' &amp;H1000 gives a tag below 268435456 (&amp;H10000000). This is why the &amp;H0Fxx access
    ''' and key tags are all nine-digit numbers starting with 26.
    ''' </summary>
    Public Const CdoPR_ACCESS As Integer = 267649027
    Public Const CdoPR_ACCESS_LEVEL As Integer = 267845635
    ''' <summary>
    ''' CdoPR_ACCOUNT = 973078558 = &amp;H3A00001E, which is exactly the base of the &amp;H3A00
    ''' block plus PT_STRING8. Many contact fields below are in this block, for example
    ''' CdoPR_GIVEN_NAME = &amp;H3A06001E. CdoPR_7BIT_DISPLAY_NAME, the first constant in the list,
    ''' is &amp;H39FF001E, one id lower. "Account" in GetPropId returns this tag.
    ''' </summary>
    Public Const CdoPR_ACCOUNT As Integer = 973078558
    ''' <summary>
    ''' 65539 = &amp;H00010003 (id 1, PT_LONG). No valid tag can be below 65536, because the id is
    ''' never 0.
    ''' </summary>
    Public Const CdoPR_ACKNOWLEDGEMENT_MODE As Integer = 65539
    Public Const CdoPR_ADDRTYPE As Integer = 805437470
    Public Const CdoPR_ALTERNATE_RECIPIENT As Integer = 973144322
    ''' <summary>
    ''' CdoPR_ALTERNATE_RECIPIENT_ALLOWED = 131083 = &amp;H0002000B, which is id 2 with the Boolean
    ''' type. It sits near CdoPR_ACKNOWLEDGEMENT_MODE (id 1) only by chance. The constants are
    ''' listed mostly by name rather than by number, so neighbouring lines do not imply neighbouring
    ''' ids or types.
    ''' </summary>
    Public Const CdoPR_ALTERNATE_RECIPIENT_ALLOWED As Integer = 131083
    ''' <summary>
    ''' CdoPR_ANR = 906756126 = &amp;H360C001E, an 8-bit string in the &amp;H36xx block. That block
    ''' also holds the container tags, such as CdoPR_CONTENT_COUNT = 906100739 = &amp;H36020003. The
    ''' block is based at 905969664 (&amp;H36000000), so the id's low byte is (tag - 905969664) \
    ''' 65536.
    ''' </summary>
    Public Const CdoPR_ANR As Integer = 906756126
    Public Const CdoPR_ASSISTANT As Integer = 976224286
    Public Const CdoPR_ASSISTANT_TELEPHONE_NUMBER As Integer = 976093214
    ''' <summary>
    ''' CdoPR_ASSOC_CONTENT_COUNT = 907476995 = &amp;H36170003, a 32-bit PT_LONG.
    ''' CdoPR_CONTENT_COUNT (&amp;H36020003) and CdoPR_CONTENT_UNREAD (&amp;H36030003) have the same
    ''' type. A value read through any of these three is a number and never a string.
    ''' </summary>
    Public Const CdoPR_ASSOC_CONTENT_COUNT As Integer = 907476995
    Public Const CdoPR_ATTACH_ADDITIONAL_INFO As Integer = 923730178
    ''' <summary>
    ''' CdoPR_ATTACH_DATA_BIN = 922812674 = &amp;H37010102. The attachment tags climb from id
    ''' &amp;H3701 in steps of 65536. For example, ENCODING is &amp;H37020102, EXTENSION is
    ''' &amp;H3703001E, FILENAME is &amp;H3704001E and METHOD is &amp;H37050003. Each step may carry
    ''' a different type word.
    ''' </summary>
    Public Const CdoPR_ATTACH_DATA_BIN As Integer = 922812674
    ''' <summary>
    ''' ATTACH_DATA_OBJ and ATTACH_DATA_BIN share id &amp;H3701. The BIN tag ends in &amp;H102
    ''' (PT_BINARY) and OBJ ends in &amp;H0D (PT_OBJECT), so they differ by 245. Which one is used
    ''' decides whether bytes or an object come back.
    ''' </summary>
    Public Const CdoPR_ATTACH_DATA_OBJ As Integer = 922812429
    Public Const CdoPR_ATTACH_ENCODING As Integer = 922878210
    Public Const CdoPR_ATTACH_EXTENSION As Integer = 922943518
    Public Const CdoPR_ATTACH_FILENAME As Integer = 923009054
    Public Const CdoPR_ATTACH_LONG_FILENAME As Integer = 923205662
    Public Const CdoPR_ATTACH_LONG_PATHNAME As Integer = 923598878
    ''' <summary>
    ''' CdoPR_ATTACH_METHOD = 923074563 = &amp;H37050003, a PT_LONG. A value read through it is a
    ''' number, unlike the file-name tags around it, which end in &amp;H1E and return text.
    ''' </summary>
    Public Const CdoPR_ATTACH_METHOD As Integer = 923074563
    Public Const CdoPR_ATTACH_MIME_TAG As Integer = 923664414
    ''' <summary>
    ''' CdoPR_ATTACH_NUM = 237043715 = &amp;H0E210003, and CdoPR_ATTACH_SIZE = 236978179 =
    ''' &amp;H0E200003. These two are in the &amp;H0Exx block and not with the &amp;H37xx attachment
    ''' tags. An ATTACH_ prefix says nothing reliable about where the id lies.
    ''' </summary>
    Public Const CdoPR_ATTACH_NUM As Integer = 237043715
    Public Const CdoPR_ATTACH_PATHNAME As Integer = 923271198
    Public Const CdoPR_ATTACH_RENDERING As Integer = 923336962
    Public Const CdoPR_ATTACH_SIZE As Integer = 236978179
    Public Const CdoPR_ATTACH_TAG As Integer = 923402498
    Public Const CdoPR_ATTACH_TRANSPORT_NAME As Integer = 923533342
    Public Const CdoPR_ATTACHMENT_X400_PARAMETERS As Integer = 922747138
    ''' <summary>
    ''' CdoPR_AUTHORIZING_USERS = 196866 = &amp;H00030102, which is id 3 with PT_BINARY. Tags whose
    ''' id is below &amp;H10 are small numbers like this one: id * 65536 stays below 1048576, and
    ''' the type word adds at most a few thousand.
    ''' </summary>
    Public Const CdoPR_AUTHORIZING_USERS As Integer = 196866
    Public Const CdoPR_AUTO_FORWARD_COMMENT As Integer = 262174
    Public Const CdoPR_AUTO_FORWARDED As Integer = 327691
    Public Const CdoPR_BEEPER_TELEPHONE_NUMBER As Integer = 975241246
    ''' <summary>
    ''' CdoPR_BIRTHDAY = 977403968 = &amp;H3A420040. The low word &amp;H40 is PT_SYSTIME, so the
    ''' "Birthday" label hands back a time-typed tag, not a string. CdoPR_WEDDING_ANNIVERSARY =
    ''' 977338432 = &amp;H3A410040 is its time-typed neighbour one id below.
    ''' </summary>
    Public Const CdoPR_BIRTHDAY As Integer = 977403968
    Public Const CdoPR_BODY As Integer = 268435486
    ''' <summary>
    ''' CdoPR_BODY_CRC = 236716035 = &amp;H0E1C0003, a PT_LONG in the &amp;H0Exx block. It shares
    ''' only part of its name with CdoPR_BODY (&amp;H1000001E); the two have different ids and
    ''' different types.
    ''' </summary>
    Public Const CdoPR_BODY_CRC As Integer = 236716035
    Public Const CdoPR_BUSINESS_ADDRESS_CITY As Integer = 975634462
    ''' <summary>
    ''' -2137718754 = &amp;H8095001E: id &amp;H8095, type PT_STRING8, shown negative because the id
    ''' is &amp;H8000 or above. PR_EMS_AB_DXA_REMOTE_CLIENT holds the same number. GetPropId's
    ''' "BusinessAddressCountry" returns the contact-set string, not this tag.
    ''' </summary>
    Public Const CdoPR_BUSINESS_ADDRESS_COUNTRY As Integer = -2137718754
    Public Const CdoPR_BUSINESS_ADDRESS_POST_OFFICE_BOX As Integer = 975896606
    Public Const CdoPR_BUSINESS_ADDRESS_POSTAL_CODE As Integer = 975831070
    Public Const CdoPR_BUSINESS_ADDRESS_STATE_OR_PROVINCE As Integer = 975699998
    Public Const CdoPR_BUSINESS_ADDRESS_STREET As Integer = 975765534
    Public Const CdoPR_BUSINESS_FAX_NUMBER As Integer = 975437854
    Public Const CdoPR_BUSINESS_HOME_PAGE As Integer = 978386974
    Public Const CdoPR_BUSINESS_TELEPHONE_NUMBER As Integer = 973602846
    Public Const CdoPR_BUSINESS2_TELEPHONE_NUMBER As Integer = 974848030
    Public Const CdoPR_CALLBACK_TELEPHONE_NUMBER As Integer = 973209630
    Public Const CdoPR_CAR_TELEPHONE_NUMBER As Integer = 975044638
    Public Const CdoPR_CELLULAR_TELEPHONE_NUMBER As Integer = 974913566
    Public Const CdoPR_CHILDRENS_NAMES As Integer = 978849822
    Public Const CdoPR_CLIENT_SUBMIT_TIME As Integer = 3735616
    Public Const CdoPR_COMMENT As Integer = 805568542
    ''' <summary>
    ''' CdoPR_COMMON_VIEWS_ENTRYID = 904265986 = &amp;H35E60102, binary. Like the other store-level
    ''' ENTRYID tags here, it ends in &amp;H102, so a value read through it is a byte array. Such a
    ''' value cannot be passed anywhere a String is expected without converting it first.
    ''' </summary>
    Public Const CdoPR_COMMON_VIEWS_ENTRYID As Integer = 904265986
    Public Const CdoPR_COMPANY_MAIN_PHONE_NUMBER As Integer = 978780190
    Public Const CdoPR_COMPANY_NAME As Integer = 974520350
    Public Const CdoPR_COMPUTER_NETWORK_NAME As Integer = 977862686
    ''' <summary>
    ''' CdoPR_CONTACT_ADDRTYPES = 978587678 = &amp;H3A54101E. Its low word &amp;H101E is exactly
    ''' PT_MV_FLAG. This tag, and CdoPR_CONTACT_EMAIL_ADDRESSES = 978718750 = &amp;H3A56101E,
    ''' therefore pass the test (tag And &amp;HFFFF) = PT_MV_FLAG.
    ''' </summary>
    Public Const CdoPR_CONTACT_ADDRTYPES As Integer = 978587678
    ''' <summary>
    ''' CdoPR_CONTACT_DEFAULT_ADDRESS_INDEX = 978649091 = &amp;H3A550003. It is a single PT_LONG
    ''' whose id lies between the two multi-valued string tags, &amp;H3A54 and &amp;H3A56. A run of
    ''' adjacent ids can mix single and multi-valued types.
    ''' </summary>
    Public Const CdoPR_CONTACT_DEFAULT_ADDRESS_INDEX As Integer = 978649091
    Public Const CdoPR_CONTACT_EMAIL_ADDRESSES As Integer = 978718750
    ''' <summary>
    ''' CdoPR_CONTACT_ENTRYIDS = 978522370 = &amp;H3A531102. Its low word &amp;H1102 is the
    ''' multi-value bit &amp;H1000 combined with PT_BINARY. The tag is multi-valued, yet it fails
    ''' the PT_MV_FLAG test, because that constant only equals &amp;H101E.
    ''' </summary>
    Public Const CdoPR_CONTACT_ENTRYIDS As Integer = 978522370
    ''' <summary>
    ''' 978452552 = &amp;H3A520048. The low word &amp;H48 = 72 is PT_CLSID, so the value is a
    ''' 16-byte GUID and not a number.
    ''' </summary>
    Public Const CdoPR_CONTACT_VERSION As Integer = 978452552
    Public Const CdoPR_CONTAINER_CLASS As Integer = 907214878
    ''' <summary>
    ''' CdoPR_CONTAINER_CONTENTS = 906952717 = &amp;H360F000D, and CdoPR_CONTAINER_HIERARCHY =
    ''' 906887181 = &amp;H360E000D. Both end in &amp;H0D (PT_OBJECT), so reading either yields an
    ''' object rather than bytes or text.
    ''' </summary>
    Public Const CdoPR_CONTAINER_CONTENTS As Integer = 906952717
    Public Const CdoPR_CONTAINER_FLAGS As Integer = 905969667
    Public Const CdoPR_CONTAINER_HIERARCHY As Integer = 906887181
    ''' <summary>
    ''' CdoPR_CONTAINER_MODIFY_VERSION = 907280404 = &amp;H36140014. Its type word &amp;H14 (20) is
    ''' the 64-bit integer type, and this module has no PT_ constant for it. CdoPR_CREATION_VERSION
    ''' (&amp;H0E190014), CdoPR_CURRENT_VERSION (&amp;H0E000014) and CdoPR_MODIFY_VERSION
    ''' (&amp;H0E1A0014) use the same type.
    ''' </summary>
    Public Const CdoPR_CONTAINER_MODIFY_VERSION As Integer = 907280404
    Public Const CdoPR_CONTENT_CONFIDENTIALITY_ALGORITHM_ID As Integer = 393474
    Public Const CdoPR_CONTENT_CORRELATOR As Integer = 459010
    Public Const CdoPR_CONTENT_COUNT As Integer = 906100739
    Public Const CdoPR_CONTENT_IDENTIFIER As Integer = 524318
    ''' <summary>
    ''' CdoPR_CONTENT_INTEGRITY_CHECK = 201326850 = &amp;H0C000102. It is the base of the &amp;H0Cxx
    ''' block (201326592) plus PT_BINARY 258. Other tags in that block, such as CdoPR_SENDER_NAME
    ''' (&amp;H0C1A001E), can be read relative to this base.
    ''' </summary>
    Public Const CdoPR_CONTENT_INTEGRITY_CHECK As Integer = 201326850
    Public Const CdoPR_CONTENT_LENGTH As Integer = 589827
    Public Const CdoPR_CONTENT_RETURN_REQUESTED As Integer = 655371
    Public Const CdoPR_CONTENT_UNREAD As Integer = 906166275
    Public Const CdoPR_CONTENTS_SORT_ORDER As Integer = 906825731
    ''' <summary>
    ''' CdoPR_CONTROL_FLAGS = 1056964611 = &amp;H3F000003. Together with CONTROL_TYPE, DELTAX,
    ''' DELTAY, XPOS and YPOS, it is a PT_LONG at ids &amp;H3F00 to &amp;H3F06. CONTROL_STRUCTURE
    ''' (&amp;H3F010102) and CONTROL_ID (&amp;H3F070102) in the same range are PT_BINARY.
    ''' </summary>
    Public Const CdoPR_CONTROL_FLAGS As Integer = 1056964611
    Public Const CdoPR_CONTROL_ID As Integer = 1057423618
    Public Const CdoPR_CONTROL_STRUCTURE As Integer = 1057030402
    Public Const CdoPR_CONTROL_TYPE As Integer = 1057095683
    ''' <summary>
    ''' CdoPR_CONVERSATION_INDEX = 7405826 = &amp;H00710102 (binary), and CdoPR_CONVERSATION_TOPIC =
    ''' 7340062 = &amp;H0070001E (string). Their ids &amp;H70 and &amp;H71 are adjacent but their
    ''' types differ. As a result, "ConversationIndex" returns a byte-array tag and
    ''' "ConversationTopic" a text tag.
    ''' </summary>
    Public Const CdoPR_CONVERSATION_INDEX As Integer = 7405826
    Public Const CdoPR_CONVERSATION_KEY As Integer = 721154
    Public Const CdoPR_CONVERSATION_TOPIC As Integer = 7340062
    Public Const CdoPR_CONVERSION_EITS As Integer = 786690
    Public Const CdoPR_CONVERSION_PROHIBITED As Integer = 973275147
    Public Const CdoPR_CONVERSION_WITH_LOSS_PROHIBITED As Integer = 851979
    Public Const CdoPR_CONVERTED_EITS As Integer = 917762
    Public Const CdoPR_CORRELATE As Integer = 235667467
    Public Const CdoPR_CORRELATE_MTSID As Integer = 235733250
    Public Const CdoPR_COUNTRY As Integer = 975568926
    Public Const CdoPR_CREATE_TEMPLATES As Integer = 906231821
    Public Const CdoPR_CREATION_TIME As Integer = 805765184
    Public Const CdoPR_CREATION_VERSION As Integer = 236519444
    ''' <summary>
    ''' CdoPR_CURRENT_VERSION = 234881044 = &amp;H0E000014, the base of the &amp;H0Exx block
    ''' (234881024) plus type 20. CdoPR_CREATION_VERSION just above sits 25 ids higher, at
    ''' &amp;H0E190014, with the same 64-bit type.
    ''' </summary>
    Public Const CdoPR_CURRENT_VERSION As Integer = 234881044
    Public Const CdoPR_CUSTOMER_ID As Integer = 977928222
    Public Const CdoPR_DEF_CREATE_DL As Integer = 907084034
    Public Const CdoPR_DEF_CREATE_MAILUSER As Integer = 907149570
    Public Const CdoPR_DEFAULT_PROFILE As Integer = 1023672331
    ''' <summary>
    ''' CdoPR_DEFAULT_STORE = 872415243 = &amp;H3400000B, a Boolean at id &amp;H3400. The store tags
    ''' further down in the same block, CdoPR_STORE_SUPPORT_MASK (&amp;H340D0003) and
    ''' CdoPR_STORE_STATE (&amp;H340E0003), are PT_LONG.
    ''' </summary>
    Public Const CdoPR_DEFAULT_STORE As Integer = 872415243
    Public Const CdoPR_DEFAULT_VIEW_ENTRYID As Integer = 907411714
    ''' <summary>
    ''' CdoPR_DEFERRED_DELIVERY_TIME = 983104 = &amp;H000F0040, a SYSTIME, which
    ''' "DeferredDeliveryTime" returns. CdoPR_DELIVER_TIME = 1048640 = &amp;H00100040 is one id
    ''' higher and is a different field of the same type.
    ''' </summary>
    Public Const CdoPR_DEFERRED_DELIVERY_TIME As Integer = 983104
    Public Const CdoPR_DELEGATION As Integer = 8257794
    Public Const CdoPR_DELETE_AFTER_SUBMIT As Integer = 234946571
    Public Const CdoPR_DELIVER_TIME As Integer = 1048640
    Public Const CdoPR_DELIVERY_POINT As Integer = 201785347
    Public Const CdoPR_DELTAX As Integer = 1057161219
    Public Const CdoPR_DELTAY As Integer = 1057226755
    Public Const CdoPR_DEPARTMENT_NAME As Integer = 974651422
    Public Const CdoPR_DEPTH As Integer = 805634051
    Public Const CdoPR_DETAILS_TABLE As Integer = 906297357
    Public Const CdoPR_DISC_VAL As Integer = 4849675
    Public Const CdoPR_DISCARD_REASON As Integer = 1114115
    Public Const CdoPR_DISCLOSE_RECIPIENTS As Integer = 973340683
    Public Const CdoPR_DISCLOSURE_OF_RECIPIENTS As Integer = 1179659
    Public Const CdoPR_DISCRETE_VALUES As Integer = 235798539
    Public Const CdoPR_DISPLAY_BCC As Integer = 235012126
    Public Const CdoPR_DISPLAY_CC As Integer = 235077662
    Public Const CdoPR_DISPLAY_NAME As Integer = 805371934
    Public Const CdoPR_DISPLAY_NAME_PREFIX As Integer = 977600542
    Public Const CdoPR_DISPLAY_TO As Integer = 235143198
    ''' <summary>
    ''' CdoPR_DISPLAY_TYPE = 956301315 = &amp;H39000003, the base of the &amp;H39xx block
    ''' (956301312) plus PT_LONG.
    ''' </summary>
    Public Const CdoPR_DISPLAY_TYPE As Integer = 956301315
    Public Const CdoPR_DL_EXPANSION_HISTORY As Integer = 1245442
    Public Const CdoPR_DL_EXPANSION_PROHIBITED As Integer = 1310731
    Public Const CdoPR_EMAIL_ADDRESS As Integer = 805503006
    Public Const CdoPR_END_DATE As Integer = 6357056
    Public Const CdoPR_ENTRYID As Integer = 268370178
    Public Const CdoPR_EXPIRY_TIME As Integer = 1376320
    Public Const CdoPR_EXPLICIT_CONVERSION As Integer = 201392131
    Public Const CdoPR_FILTERING_HOOKS As Integer = 1023934722
    Public Const CdoPR_FINDER_ENTRYID As Integer = 904331522
    ''' <summary>
    ''' CdoPR_FLAG_STATUS = 277872643 = &amp;H10900003, a fixed PT_LONG. The due-by and flag-text
    ''' values that GetPropId returns are named ids in set 4. A caller handling all three flag
    ''' labels therefore receives one Integer and two "{set}0x85xx" strings.
    ''' </summary>
    Public Const CdoPR_FLAG_STATUS As Integer = 277872643
    Public Const CdoPR_FOLDER_ASSOCIATED_CONTENTS As Integer = 907018253
    Public Const CdoPR_FOLDER_TYPE As Integer = 906035203
    Public Const CdoPR_FORM_CATEGORY As Integer = 855900190
    Public Const CdoPR_FORM_CATEGORY_SUB As Integer = 855965726
    ''' <summary>
    ''' CdoPR_FORM_CLSID = 855769160 = &amp;H33020048, whose type is PT_CLSID (72), so its value is
    ''' a 16-byte GUID. CdoPR_FORM_DESIGNER_GUID = 856227912 = &amp;H33090048 has the same type.
    ''' </summary>
    Public Const CdoPR_FORM_CLSID As Integer = 855769160
    Public Const CdoPR_FORM_CONTACT_NAME As Integer = 855834654
    Public Const CdoPR_FORM_DESIGNER_GUID As Integer = 856227912
    Public Const CdoPR_FORM_DESIGNER_NAME As Integer = 856162334
    Public Const CdoPR_FORM_HIDDEN As Integer = 856096779
    ''' <summary>
    ''' CdoPR_FORM_HOST_MAP = 856035331 = &amp;H33061003. That is the multi-value bit with PT_LONG,
    ''' so the value is a list of 32-bit numbers. Like CdoPR_CONTACT_ENTRYIDS, it does not match
    ''' PT_MV_FLAG, which only covers multi-valued 8-bit strings.
    ''' </summary>
    Public Const CdoPR_FORM_HOST_MAP As Integer = 856035331
    Public Const CdoPR_FORM_MESSAGE_BEHAVIOR As Integer = 856293379
    Public Const CdoPR_FORM_VERSION As Integer = 855703582
    Public Const CdoPR_FTP_SITE As Integer = 978059294
    ''' <summary>
    ''' CdoPR_GENDER = 978124802 = &amp;H3A4D0002. Its type is PT_SHORT, so "Gender" returns a tag
    ''' whose value is a 16-bit number, not text.
    ''' </summary>
    Public Const CdoPR_GENDER As Integer = 978124802
    Public Const CdoPR_GENERATION As Integer = 973406238
    Public Const CdoPR_GIVEN_NAME As Integer = 973471774
    Public Const CdoPR_GOVERNMENT_ID_NUMBER As Integer = 973537310
    Public Const CdoPR_HASATTACH As Integer = 236650507
    Public Const CdoPR_HEADER_FOLDER_ENTRYID As Integer = 1040843010
    Public Const CdoPR_HOBBIES As Integer = 977469470
    Public Const CdoPR_HOME_ADDRESS_CITY As Integer = 978911262
    Public Const CdoPR_HOME_ADDRESS_COUNTRY As Integer = 978976798
    Public Const CdoPR_HOME_ADDRESS_POST_OFFICE_BOX As Integer = 979238942
    Public Const CdoPR_HOME_ADDRESS_POSTAL_CODE As Integer = 979042334
    Public Const CdoPR_HOME_ADDRESS_STATE_OR_PROVINCE As Integer = 979107870
    Public Const CdoPR_HOME_ADDRESS_STREET As Integer = 979173406
    Public Const CdoPR_HOME_FAX_NUMBER As Integer = 975503390
    Public Const CdoPR_HOME_TELEPHONE_NUMBER As Integer = 973668382
    Public Const CdoPR_HOME2_TELEPHONE_NUMBER As Integer = 976158750
    Public Const CdoPR_HTML As Integer = 269680898
    Public Const CdoPR_ICON As Integer = 268239106
    Public Const CdoPR_IDENTITY_DISPLAY As Integer = 1040187422
    Public Const CdoPR_IDENTITY_ENTRYID As Integer = 1040253186
    Public Const CdoPR_IDENTITY_SEARCH_KEY As Integer = 1040515330
    Public Const CdoPR_IMPLICIT_CONVERSION_PROHIBITED As Integer = 1441803
    ''' <summary>
    ''' CdoPR_IMPORTANCE = 1507331 = &amp;H00170003, and CdoPR_PRIORITY = 2490371 = &amp;H00260003.
    ''' These are separate PT_LONG ids, so "Importance" and "Priority" in GetPropId reach different
    ''' fields.
    ''' </summary>
    Public Const CdoPR_IMPORTANCE As Integer = 1507331
    Public Const CdoPR_INCOMPLETE_COPY As Integer = 3473419
    Public Const CdoPR_INITIAL_DETAILS_PANE As Integer = 1057488899
    Public Const CdoPR_INITIALS As Integer = 973733918
    Public Const CdoPR_INSTANCE_KEY As Integer = 267780354
    ''' <summary>
    ''' CdoPR_INTERNET_APPROVED = 271581214 = &amp;H1030001E. Of the twelve CdoPR_INTERNET_* tags,
    ''' only INTERNET_LINES (271843331 = &amp;H10340003) and INTERNET_ARTICLE_NUMBER (237174787 =
    ''' &amp;H0E230003) are PT_LONG. The other ten end in &amp;H1E, and the article number sits in
    ''' the &amp;H0Exx block rather than at &amp;H10xx.
    ''' </summary>
    Public Const CdoPR_INTERNET_APPROVED As Integer = 271581214
    Public Const CdoPR_INTERNET_ARTICLE_NUMBER As Integer = 237174787
    Public Const CdoPR_INTERNET_CONTROL As Integer = 271646750
    Public Const CdoPR_INTERNET_DISTRIBUTION As Integer = 271712286
    Public Const CdoPR_INTERNET_FOLLOWUP_TO As Integer = 271777822
    Public Const CdoPR_INTERNET_LINES As Integer = 271843331
    Public Const CdoPR_INTERNET_MESSAGE_ID As Integer = 271908894
    Public Const CdoPR_INTERNET_NEWSGROUPS As Integer = 271974430
    Public Const CdoPR_INTERNET_NNTP_PATH As Integer = 272105502
    Public Const CdoPR_INTERNET_ORGANIZATION As Integer = 272039966
    Public Const CdoPR_INTERNET_PRECEDENCE As Integer = 272695326
    Public Const CdoPR_INTERNET_REFERENCES As Integer = 272171038
    Public Const CdoPR_IPM_ID As Integer = 1573122
    Public Const CdoPR_IPM_OUTBOX_ENTRYID As Integer = 904003842
    Public Const CdoPR_IPM_OUTBOX_SEARCH_KEY As Integer = 873529602
    Public Const CdoPR_IPM_RETURN_REQUESTED As Integer = 201457675
    Public Const CdoPR_IPM_SENTMAIL_ENTRYID As Integer = 904134914
    Public Const CdoPR_IPM_SENTMAIL_SEARCH_KEY As Integer = 873660674
    Public Const CdoPR_IPM_SUBTREE_ENTRYID As Integer = 903872770
    Public Const CdoPR_IPM_SUBTREE_SEARCH_KEY As Integer = 873464066
    Public Const CdoPR_IPM_WASTEBASKET_ENTRYID As Integer = 904069378
    Public Const CdoPR_IPM_WASTEBASKET_SEARCH_KEY As Integer = 873595138
    Public Const CdoPR_ISDN_NUMBER As Integer = 976027678
    Public Const CdoPR_KEYWORD As Integer = 973799454
    Public Const CdoPR_LANGUAGE As Integer = 973864990
    ''' <summary>
    ''' CdoPR_LANGUAGES = 3080222 = &amp;H002F001E. This is a different property from CdoPR_LANGUAGE
    ''' = 973864990 = &amp;H3A0C001E. GetPropId's "Language" returns the &amp;H3A0C tag.
    ''' </summary>
    Public Const CdoPR_LANGUAGES As Integer = 3080222
    Public Const CdoPR_LAST_MODIFICATION_TIME As Integer = 805830720
    ''' <summary>
    ''' CdoPR_LATEST_DELIVERY_TIME = 1638464 = &amp;H00190040, a SYSTIME with id &amp;H19. The
    ''' time-typed tags in this list all share the low word &amp;H40, so (tag And &amp;HFFFF) =
    ''' PT_SYSTIME picks them out.
    ''' </summary>
    Public Const CdoPR_LATEST_DELIVERY_TIME As Integer = 1638464
    ''' <summary>
    ''' This is the same number as CdoPR_BUSINESS_ADDRESS_CITY (975634462 = &amp;H3A27001E).
    ''' "MailingAddressCity" in GetPropId returns this tag.
    ''' </summary>
    Public Const CdoPR_LOCALITY As Integer = 975634462
    Public Const CdoPR_LOCATION As Integer = 973930526
    Public Const CdoPR_MAIL_PERMISSION As Integer = 973996043
    Public Const CdoPR_MANAGER_NAME As Integer = 978190366
    Public Const CdoPR_MAPPING_SIGNATURE As Integer = 267911426
    Public Const CdoPR_MDB_PROVIDER As Integer = 873726210
    ''' <summary>
    ''' CdoPR_MESSAGE_ATTACHMENTS = 236126221 = &amp;H0E13000D, and CdoPR_MESSAGE_RECIPIENTS =
    ''' 236060685 = &amp;H0E12000D. Both are PT_OBJECT tags. The "Attachment" label in GetPropId
    ''' returns CdoPR_HASATTACH instead of either of them.
    ''' </summary>
    Public Const CdoPR_MESSAGE_ATTACHMENTS As Integer = 236126221
    Public Const CdoPR_MESSAGE_CC_ME As Integer = 5767179
    ''' <summary>
    ''' CdoPR_MESSAGE_CLASS = 1703966 = &amp;H001A001E, which "Message Class" returns.
    ''' CdoPR_ORIG_MESSAGE_CLASS = 4915230 = &amp;H004B001E is a separate id.
    ''' </summary>
    Public Const CdoPR_MESSAGE_CLASS As Integer = 1703966
    Public Const CdoPR_MESSAGE_DELIVERY_ID As Integer = 1769730
    Public Const CdoPR_MESSAGE_DELIVERY_TIME As Integer = 235274304
    Public Const CdoPR_MESSAGE_DOWNLOAD_TIME As Integer = 236453891
    ''' <summary>
    ''' CdoPR_MESSAGE_FLAGS = 235339779 = &amp;H0E070003, a PT_LONG seven ids above the &amp;H0E00
    ''' base.
    ''' </summary>
    Public Const CdoPR_MESSAGE_FLAGS As Integer = 235339779
    Public Const CdoPR_MESSAGE_RECIP_ME As Integer = 5832715
    Public Const CdoPR_MESSAGE_RECIPIENTS As Integer = 236060685
    Public Const CdoPR_MESSAGE_SECURITY_LABEL As Integer = 1966338
    ''' <summary>
    ''' 235405315 = &amp;H0E080003 is a 32-bit PT_LONG. PR_MESSAGE_SIZE_EXTENDED uses the same id
    ''' &amp;H0E08 with type &amp;H14, which makes it 17 higher.
    ''' </summary>
    Public Const CdoPR_MESSAGE_SIZE As Integer = 235405315
    Public Const CdoPR_MESSAGE_SUBMISSION_ID As Integer = 4653314
    Public Const CdoPR_MESSAGE_TO_ME As Integer = 5701643
    Public Const CdoPR_MESSAGE_TOKEN As Integer = 201523458
    Public Const CdoPR_MHS_COMMON_NAME As Integer = 974061598
    Public Const CdoPR_MIDDLE_NAME As Integer = 977535006
    Public Const CdoPR_MINI_ICON As Integer = 268173570
    ''' <summary>
    ''' This is the same number as CdoPR_CELLULAR_TELEPHONE_NUMBER (974913566), so the two names
    ''' read and write one field.
    ''' </summary>
    Public Const CdoPR_MOBILE_TELEPHONE_NUMBER As Integer = 974913566
    ''' <summary>
    ''' CdoPR_MODIFY_VERSION = 236584980 = &amp;H0E1A0014. Its type &amp;H14 is the same 64-bit type
    ''' as CdoPR_CREATION_VERSION and CdoPR_CURRENT_VERSION.
    ''' </summary>
    Public Const CdoPR_MODIFY_VERSION As Integer = 236584980
    Public Const CdoPR_MSG_STATUS As Integer = 236388355
    Public Const CdoPR_NDR_DIAG_CODE As Integer = 201654275
    Public Const CdoPR_NDR_REASON_CODE As Integer = 201588739
    Public Const CdoPR_NEWSGROUP_NAME As Integer = 237240350
    Public Const CdoPR_NICKNAME As Integer = 978255902
    Public Const CdoPR_NNTP_XREF As Integer = 272629790
    Public Const CdoPR_NON_RECEIPT_NOTIFICATION_REQUESTED As Integer = 201719819
    Public Const CdoPR_NON_RECEIPT_REASON As Integer = 4063235
    ''' <summary>
    ''' CdoPR_NORMALIZED_SUBJECT = 236781598 = &amp;H0E1D001E. CdoPR_SUBJECT is &amp;H0037001E and
    ''' CdoPR_SUBJECT_PREFIX is 3997726 = &amp;H003D001E. "Subject" in GetPropId returns only the
    ''' &amp;H0037 id.
    ''' </summary>
    Public Const CdoPR_NORMALIZED_SUBJECT As Integer = 236781598
    ''' <summary>
    ''' CdoPR_OBJECT_TYPE = 268304387 = &amp;H0FFE0003, one id below CdoPR_ENTRYID (&amp;H0FFF0102).
    ''' Both lie just under the &amp;H1000 block where CdoPR_BODY starts.
    ''' </summary>
    Public Const CdoPR_OBJECT_TYPE As Integer = 268304387
    Public Const CdoPR_OBSOLETED_IPMS As Integer = 2031874
    Public Const CdoPR_OFFICE_LOCATION As Integer = 974716958
    ''' <summary>
    ''' This is the same number as CdoPR_BUSINESS_TELEPHONE_NUMBER (973602846). The next line's
    ''' OFFICE2 equals BUSINESS2 (974848030) in the same way.
    ''' </summary>
    Public Const CdoPR_OFFICE_TELEPHONE_NUMBER As Integer = 973602846
    Public Const CdoPR_OFFICE2_TELEPHONE_NUMBER As Integer = 974848030
    Public Const CdoPR_ORGANIZATIONAL_ID_NUMBER As Integer = 974127134
    Public Const CdoPR_ORIG_MESSAGE_CLASS As Integer = 4915230
    Public Const CdoPR_ORIGIN_CHECK As Integer = 2556162
    Public Const CdoPR_ORIGINAL_AUTHOR_ADDRTYPE As Integer = 7929886
    Public Const CdoPR_ORIGINAL_AUTHOR_EMAIL_ADDRESS As Integer = 7995422
    Public Const CdoPR_ORIGINAL_AUTHOR_ENTRYID As Integer = 4980994
    Public Const CdoPR_ORIGINAL_AUTHOR_NAME As Integer = 5046302
    Public Const CdoPR_ORIGINAL_AUTHOR_SEARCH_KEY As Integer = 5636354
    Public Const CdoPR_ORIGINAL_DELIVERY_TIME As Integer = 5570624
    Public Const CdoPR_ORIGINAL_DISPLAY_BCC As Integer = 7471134
    Public Const CdoPR_ORIGINAL_DISPLAY_CC As Integer = 7536670
    Public Const CdoPR_ORIGINAL_DISPLAY_NAME As Integer = 974323742
    Public Const CdoPR_ORIGINAL_DISPLAY_TO As Integer = 7602206
    Public Const CdoPR_ORIGINAL_EITS As Integer = 2162946
    Public Const CdoPR_ORIGINAL_ENTRYID As Integer = 974258434
    Public Const CdoPR_ORIGINAL_SEARCH_KEY As Integer = 974389506
    Public Const CdoPR_ORIGINAL_SENDER_ADDRTYPE As Integer = 6684702
    Public Const CdoPR_ORIGINAL_SENDER_EMAIL_ADDRESS As Integer = 6750238
    Public Const CdoPR_ORIGINAL_SENDER_ENTRYID As Integer = 5964034
    Public Const CdoPR_ORIGINAL_SENDER_NAME As Integer = 5898270
    Public Const CdoPR_ORIGINAL_SENDER_SEARCH_KEY As Integer = 6029570
    Public Const CdoPR_ORIGINAL_SENSITIVITY As Integer = 3014659
    Public Const CdoPR_ORIGINAL_SENT_REPRESENTING_ADDRTYPE As Integer = 6815774
    Public Const CdoPR_ORIGINAL_SENT_REPRESENTING_EMAIL_ADDRESS As Integer = 6881310
    Public Const CdoPR_ORIGINAL_SENT_REPRESENTING_ENTRYID As Integer = 6160642
    Public Const CdoPR_ORIGINAL_SENT_REPRESENTING_NAME As Integer = 6094878
    Public Const CdoPR_ORIGINAL_SENT_REPRESENTING_SEARCH_KEY As Integer = 6226178
    Public Const CdoPR_ORIGINAL_SUBJECT As Integer = 4784158
    Public Const CdoPR_ORIGINAL_SUBMIT_TIME As Integer = 5111872
    Public Const CdoPR_ORIGINALLY_INTENDED_RECIP_ADDRTYPE As Integer = 8060958
    Public Const CdoPR_ORIGINALLY_INTENDED_RECIP_EMAIL_ADDRESS As Integer = 8126494
    ''' <summary>
    ''' CdoPR_ORIGINALLY_INTENDED_RECIP_ENTRYID = 269615362 = &amp;H10120102 is in the &amp;H10xx
    ''' block. Its siblings ADDRTYPE (8060958 = &amp;H007B001E) and EMAIL_ADDRESS (8126494 =
    ''' &amp;H007C001E) sit at low ids.
    ''' </summary>
    Public Const CdoPR_ORIGINALLY_INTENDED_RECIP_ENTRYID As Integer = 269615362
    ''' <summary>
    ''' CdoPR_ORIGINALLY_INTENDED_RECIPIENT_NAME = 2097410 = &amp;H00200102. Despite the NAME
    ''' suffix, its type word is PT_BINARY, so the value read through it is bytes.
    ''' </summary>
    Public Const CdoPR_ORIGINALLY_INTENDED_RECIPIENT_NAME As Integer = 2097410
    Public Const CdoPR_ORIGINATING_MTA_CERTIFICATE As Integer = 237306114
    Public Const CdoPR_ORIGINATOR_AND_DL_EXPANSION_HISTORY As Integer = 268566786
    Public Const CdoPR_ORIGINATOR_CERTIFICATE As Integer = 2228482
    Public Const CdoPR_ORIGINATOR_DELIVERY_REPORT_REQUESTED As Integer = 2293771
    Public Const CdoPR_ORIGINATOR_NON_DELIVERY_REPORT_REQUESTED As Integer = 201850891
    Public Const CdoPR_ORIGINATOR_REQUESTED_ALTERNATE_RECIPIENT As Integer = 201916674
    Public Const CdoPR_ORIGINATOR_RETURN_ADDRESS As Integer = 2359554
    Public Const CdoPR_OTHER_ADDRESS_CITY As Integer = 979304478
    Public Const CdoPR_OTHER_ADDRESS_COUNTRY As Integer = 979370014
    Public Const CdoPR_OTHER_ADDRESS_POST_OFFICE_BOX As Integer = 979632158
    Public Const CdoPR_OTHER_ADDRESS_POSTAL_CODE As Integer = 979435550
    Public Const CdoPR_OTHER_ADDRESS_STATE_OR_PROVINCE As Integer = 979501086
    Public Const CdoPR_OTHER_ADDRESS_STREET As Integer = 979566622
    ''' <summary>
    ''' CdoPR_OTHER_TELEPHONE_NUMBER = 975110174 = &amp;H3A1F001E, returned for
    ''' "OtherTelephoneNumber". The phone-number tags in this list spread across the &amp;H3Axx
    ''' block and do not sit next to each other.
    ''' </summary>
    Public Const CdoPR_OTHER_TELEPHONE_NUMBER As Integer = 975110174
    Public Const CdoPR_OWN_STORE_ENTRYID As Integer = 1040580866
    Public Const CdoPR_OWNER_APPT_ID As Integer = 6422531
    ''' <summary>
    ''' This is the same number as CdoPR_BEEPER_TELEPHONE_NUMBER (975241246). GetPropId's
    ''' "PagerNumber" returns it.
    ''' </summary>
    Public Const CdoPR_PAGER_TELEPHONE_NUMBER As Integer = 975241246
    Public Const CdoPR_PARENT_DISPLAY As Integer = 235208734
    Public Const CdoPR_PARENT_ENTRYID As Integer = 235471106
    Public Const CdoPR_PARENT_KEY As Integer = 2425090
    Public Const CdoPR_PERSONAL_HOME_PAGE As Integer = 978321438
    Public Const CdoPR_PHYSICAL_DELIVERY_BUREAU_FAX_DELIVERY As Integer = 201981963
    Public Const CdoPR_PHYSICAL_DELIVERY_MODE As Integer = 202047491
    Public Const CdoPR_PHYSICAL_DELIVERY_REPORT_REQUEST As Integer = 202113027
    Public Const CdoPR_PHYSICAL_FORWARDING_ADDRESS As Integer = 202178818
    Public Const CdoPR_PHYSICAL_FORWARDING_ADDRESS_REQUESTED As Integer = 202244107
    Public Const CdoPR_PHYSICAL_FORWARDING_PROHIBITED As Integer = 202309643
    Public Const CdoPR_PHYSICAL_RENDITION_ATTRIBUTES As Integer = 202375426
    Public Const CdoPR_POST_FOLDER_ENTRIES As Integer = 272302338
    Public Const CdoPR_POST_FOLDER_NAMES As Integer = 272367646
    ''' <summary>
    ''' This is the same number as CdoPR_BUSINESS_ADDRESS_POST_OFFICE_BOX (975896606). Likewise,
    ''' CdoPR_POSTAL_CODE, CdoPR_STATE_OR_PROVINCE and CdoPR_STREET_ADDRESS equal their
    ''' CdoPR_BUSINESS_ADDRESS_* counterparts.
    ''' </summary>
    Public Const CdoPR_POST_OFFICE_BOX As Integer = 975896606
    Public Const CdoPR_POST_REPLY_DENIED As Integer = 272564482
    Public Const CdoPR_POST_REPLY_FOLDER_ENTRIES As Integer = 272433410
    Public Const CdoPR_POST_REPLY_FOLDER_NAMES As Integer = 272498718
    Public Const CdoPR_POSTAL_ADDRESS As Integer = 974454814
    Public Const CdoPR_POSTAL_CODE As Integer = 975831070
    Public Const CdoPR_PREFERRED_BY_NAME As Integer = 977731614
    Public Const CdoPR_PREPROCESS As Integer = 237109259
    Public Const CdoPR_PRIMARY_CAPABILITY As Integer = 956563714
    ''' <summary>
    ''' CdoPR_PRIMARY_FAX_NUMBER = 975372318 = &amp;H3A23001E. GetPropId returns it for
    ''' "OtherFaxNumber"; this module defines no CdoPR_OTHER_FAX constant. CdoPR_BUSINESS_FAX_NUMBER
    ''' (&amp;H3A24001E) and CdoPR_HOME_FAX_NUMBER (&amp;H3A25001E) follow it at the next two ids.
    ''' </summary>
    Public Const CdoPR_PRIMARY_FAX_NUMBER As Integer = 975372318
    Public Const CdoPR_PRIMARY_TELEPHONE_NUMBER As Integer = 974782494
    Public Const CdoPR_PRIORITY As Integer = 2490371
    Public Const CdoPR_PROFESSION As Integer = 977666078
    Public Const CdoPR_PROFILE_NAME As Integer = 1024589854
    Public Const CdoPR_PROOF_OF_DELIVERY As Integer = 202440962
    Public Const CdoPR_PROOF_OF_DELIVERY_REQUESTED As Integer = 202506251
    Public Const CdoPR_PROOF_OF_SUBMISSION As Integer = 237371650
    Public Const CdoPR_PROOF_OF_SUBMISSION_REQUESTED As Integer = 2621451
    Public Const CdoPR_PROVIDER_DISPLAY As Integer = 805699614
    Public Const CdoPR_PROVIDER_DLL_NAME As Integer = 805961758
    Public Const CdoPR_PROVIDER_ORDINAL As Integer = 806158339
    Public Const CdoPR_PROVIDER_SUBMIT_TIME As Integer = 4718656
    Public Const CdoPR_PROVIDER_UID As Integer = 806093058
    Public Const CdoPR_RADIO_TELEPHONE_NUMBER As Integer = 974979102
    Public Const CdoPR_RCVD_REPRESENTING_ADDRTYPE As Integer = 7798814
    Public Const CdoPR_RCVD_REPRESENTING_EMAIL_ADDRESS As Integer = 7864350
    Public Const CdoPR_RCVD_REPRESENTING_ENTRYID As Integer = 4391170
    Public Const CdoPR_RCVD_REPRESENTING_NAME As Integer = 4456478
    Public Const CdoPR_RCVD_REPRESENTING_SEARCH_KEY As Integer = 5374210
    Public Const CdoPR_READ_RECEIPT_ENTRYID As Integer = 4587778
    ''' <summary>
    ''' CdoPR_READ_RECEIPT_REQUESTED = 2686987 = &amp;H0029000B, a Boolean that
    ''' "ReadReceiptRequested" returns.
    ''' </summary>
    Public Const CdoPR_READ_RECEIPT_REQUESTED As Integer = 2686987
    Public Const CdoPR_READ_RECEIPT_SEARCH_KEY As Integer = 5439746
    ''' <summary>
    ''' CdoPR_RECEIPT_TIME = 2752576 = &amp;H002A0040, a SYSTIME. GetPropId's "ReceivedTime" returns
    ''' CdoPR_MESSAGE_DELIVERY_TIME (&amp;H0E060040), not this tag.
    ''' </summary>
    Public Const CdoPR_RECEIPT_TIME As Integer = 2752576
    Public Const CdoPR_RECEIVE_FOLDER_SETTINGS As Integer = 873791501
    Public Const CdoPR_RECEIVED_BY_ADDRTYPE As Integer = 7667742
    Public Const CdoPR_RECEIVED_BY_EMAIL_ADDRESS As Integer = 7733278
    Public Const CdoPR_RECEIVED_BY_ENTRYID As Integer = 4129026
    Public Const CdoPR_RECEIVED_BY_NAME As Integer = 4194334
    Public Const CdoPR_RECEIVED_BY_SEARCH_KEY As Integer = 5308674
    Public Const CdoPR_RECIPIENT_CERTIFICATE As Integer = 202572034
    Public Const CdoPR_RECIPIENT_NUMBER_FOR_ADVICE As Integer = 202637342
    Public Const CdoPR_RECIPIENT_REASSIGNMENT_PROHIBITED As Integer = 2818059
    Public Const CdoPR_RECIPIENT_STATUS As Integer = 236257283
    Public Const CdoPR_RECIPIENT_TYPE As Integer = 202702851
    Public Const CdoPR_RECORD_KEY As Integer = 267976962
    Public Const CdoPR_REDIRECTION_HISTORY As Integer = 2883842
    ''' <summary>
    ''' This is the same number as CdoPR_PREFERRED_BY_NAME (977731614). GetPropId's "ReferredBy"
    ''' returns it.
    ''' </summary>
    Public Const CdoPR_REFERRED_BY_NAME As Integer = 977731614
    Public Const CdoPR_REGISTERED_MAIL_TYPE As Integer = 202768387
    Public Const CdoPR_RELATED_IPMS As Integer = 2949378
    Public Const CdoPR_REMOTE_PROGRESS As Integer = 1040908291
    Public Const CdoPR_REMOTE_PROGRESS_TEXT As Integer = 1040973854
    Public Const CdoPR_REMOTE_VALIDATE_OK As Integer = 1041039371
    Public Const CdoPR_RENDERING_POSITION As Integer = 923467779
    Public Const CdoPR_REPLY_RECIPIENT_ENTRIES As Integer = 5177602
    Public Const CdoPR_REPLY_RECIPIENT_NAMES As Integer = 5242910
    Public Const CdoPR_REPLY_REQUESTED As Integer = 202833931
    Public Const CdoPR_REPLY_TIME As Integer = 3145792
    Public Const CdoPR_REPORT_ENTRYID As Integer = 4522242
    Public Const CdoPR_REPORT_NAME As Integer = 3801118
    Public Const CdoPR_REPORT_SEARCH_KEY As Integer = 5505282
    Public Const CdoPR_REPORT_TAG As Integer = 3211522
    Public Const CdoPR_REPORT_TEXT As Integer = 268501022
    Public Const CdoPR_REPORT_TIME As Integer = 3276864
    Public Const CdoPR_REPORTING_DL_NAME As Integer = 268632322
    Public Const CdoPR_REPORTING_MTA_CERTIFICATE As Integer = 268697858
    Public Const CdoPR_REQUESTED_DELIVERY_METHOD As Integer = 202899459
    Public Const CdoPR_RESOURCE_FLAGS As Integer = 805896195
    Public Const CdoPR_RESOURCE_METHODS As Integer = 1040318467
    Public Const CdoPR_RESOURCE_PATH As Integer = 1040646174
    Public Const CdoPR_RESOURCE_TYPE As Integer = 1040384003
    Public Const CdoPR_RESPONSE_REQUESTED As Integer = 6488075
    Public Const CdoPR_RESPONSIBILITY As Integer = 235864075
    Public Const CdoPR_RETURNED_IPM As Integer = 3342347
    Public Const CdoPR_ROW_TYPE As Integer = 267714563
    ''' <summary>
    ''' CdoPR_ROWID = 805306371 = &amp;H30000003, the base of the &amp;H30xx block plus PT_LONG.
    ''' CdoPR_DISPLAY_NAME (&amp;H3001001E) follows at id &amp;H3001, and
    ''' CdoPR_LAST_MODIFICATION_TIME is &amp;H30080040 in the same block.
    ''' </summary>
    Public Const CdoPR_ROWID As Integer = 805306371
    ''' <summary>
    ''' CdoPR_RTF_COMPRESSED = 269025538 = &amp;H10090102, binary. The "Body" and "HTMLBody" labels
    ''' use other ids (&amp;H1000 and &amp;H1013), so neither reaches this one.
    ''' </summary>
    Public Const CdoPR_RTF_COMPRESSED As Integer = 269025538
    Public Const CdoPR_RTF_IN_SYNC As Integer = 236912651
    Public Const CdoPR_RTF_SYNC_BODY_COUNT As Integer = 268894211
    Public Const CdoPR_RTF_SYNC_BODY_CRC As Integer = 268828675
    Public Const CdoPR_RTF_SYNC_BODY_TAG As Integer = 268959774
    Public Const CdoPR_RTF_SYNC_PREFIX_COUNT As Integer = 269484035
    Public Const CdoPR_RTF_SYNC_TRAILING_COUNT As Integer = 269549571
    Public Const CdoPR_SEARCH As Integer = 906428429
    Public Const CdoPR_SEARCH_KEY As Integer = 806027522
    Public Const CdoPR_SECURITY As Integer = 3407875
    Public Const CdoPR_SELECTABLE As Integer = 906559499
    Public Const CdoPR_SEND_INTERNET_ENCODING As Integer = 980484099
    Public Const CdoPR_SEND_RICH_INFO As Integer = 977272843
    Public Const CdoPR_SENDER_ADDRTYPE As Integer = 203292702
    Public Const CdoPR_SENDER_EMAIL_ADDRESS As Integer = 203358238
    Public Const CdoPR_SENDER_ENTRYID As Integer = 202965250
    ''' <summary>
    ''' CdoPR_SENDER_NAME = 203030558 = &amp;H0C1A001E, which "SenderName" returns.
    ''' CdoPR_SENT_REPRESENTING_NAME = 4325406 = &amp;H0042001E is the separate "SentOnBehalfOfName"
    ''' field.
    ''' </summary>
    Public Const CdoPR_SENDER_NAME As Integer = 203030558
    Public Const CdoPR_SENDER_SEARCH_KEY As Integer = 203227394
    ''' <summary>
    ''' CdoPR_SENSITIVITY = 3538947 = &amp;H00360003, which "Sensitivity" returns.
    ''' CdoPR_ORIGINAL_SENSITIVITY = 3014659 = &amp;H002E0003 is a different id of the same type.
    ''' </summary>
    Public Const CdoPR_SENSITIVITY As Integer = 3538947
    Public Const CdoPR_SENT_REPRESENTING_ADDRTYPE As Integer = 6553630
    Public Const CdoPR_SENT_REPRESENTING_EMAIL_ADDRESS As Integer = 6619166
    Public Const CdoPR_SENT_REPRESENTING_ENTRYID As Integer = 4260098
    Public Const CdoPR_SENT_REPRESENTING_NAME As Integer = 4325406
    Public Const CdoPR_SENT_REPRESENTING_SEARCH_KEY As Integer = 3866882
    Public Const CdoPR_SENTMAIL_ENTRYID As Integer = 235536642
    Public Const CdoPR_SERVICE_DELETE_FILES As Integer = 1024462878
    Public Const CdoPR_SERVICE_DLL_NAME As Integer = 1024065566
    Public Const CdoPR_SERVICE_ENTRY_NAME As Integer = 1024131102
    Public Const CdoPR_SERVICE_EXTRA_UIDS As Integer = 1024262402
    Public Const CdoPR_SERVICE_NAME As Integer = 1024000030
    Public Const CdoPR_SERVICE_SUPPORT_FILES As Integer = 1024397342
    Public Const CdoPR_SERVICE_UID As Integer = 1024196866
    Public Const CdoPR_SERVICES As Integer = 1024327938
    Public Const CdoPR_SPOOLER_STATUS As Integer = 235929603
    Public Const CdoPR_SPOUSE_NAME As Integer = 977797150
    Public Const CdoPR_START_DATE As Integer = 6291520
    Public Const CdoPR_STATE_OR_PROVINCE As Integer = 975699998
    Public Const CdoPR_STATUS As Integer = 906690563
    Public Const CdoPR_STATUS_CODE As Integer = 1040449539
    Public Const CdoPR_STATUS_STRING As Integer = 1040711710
    Public Const CdoPR_STORE_ENTRYID As Integer = 268108034
    Public Const CdoPR_STORE_PROVIDERS As Integer = 1023410434
    Public Const CdoPR_STORE_RECORD_KEY As Integer = 268042498
    Public Const CdoPR_STORE_STATE As Integer = 873332739
    Public Const CdoPR_STORE_SUPPORT_MASK As Integer = 873267203
    Public Const CdoPR_STREET_ADDRESS As Integer = 975765534
    Public Const CdoPR_SUBFOLDERS As Integer = 906625035
    Public Const CdoPR_SUBJECT As Integer = 3604510
    ''' <summary>
    ''' CdoPR_SUBJECT_IPM = 3670274 = &amp;H00380102, a binary tag one id after CdoPR_SUBJECT
    ''' (&amp;H0037001E).
    ''' </summary>
    Public Const CdoPR_SUBJECT_IPM As Integer = 3670274
    Public Const CdoPR_SUBJECT_PREFIX As Integer = 3997726
    Public Const CdoPR_SUBMIT_FLAGS As Integer = 236191747
    Public Const CdoPR_SUPERSEDES As Integer = 272236574
    Public Const CdoPR_SUPPLEMENTARY_INFO As Integer = 203096094
    Public Const CdoPR_SURNAME As Integer = 974192670
    Public Const CdoPR_TELEX_NUMBER As Integer = 975962142
    Public Const CdoPR_TEMPLATEID As Integer = 956432642
    ''' <summary>
    ''' CdoPR_TITLE = 974585886 = &amp;H3A17001E, and GetPropId returns it for "JobTitle". The
    ''' "Title" label returns CdoPR_DISPLAY_NAME_PREFIX = 977600542 = &amp;H3A45001E instead.
    ''' </summary>
    Public Const CdoPR_TITLE As Integer = 974585886
    Public Const CdoPR_TNEF_CORRELATION_KEY As Integer = 8323330
    Public Const CdoPR_TRANSMITABLE_DISPLAY_NAME As Integer = 975175710
    Public Const CdoPR_TRANSPORT_KEY As Integer = 236322819
    Public Const CdoPR_TRANSPORT_MESSAGE_HEADERS As Integer = 8192030
    Public Const CdoPR_TRANSPORT_PROVIDERS As Integer = 1023541506
    Public Const CdoPR_TRANSPORT_STATUS As Integer = 235995139
    Public Const CdoPR_TTYTDD_PHONE_NUMBER As Integer = 977993758
    Public Const CdoPR_TYPE_OF_MTS_USER As Integer = 203161603
    Public Const CdoPR_USER_CERTIFICATE As Integer = 975307010
    ''' <summary>
    ''' CdoPR_USER_X509_CERTIFICATE = 980422914 = &amp;H3A701102, a multi-valued binary. Like
    ''' CdoPR_CONTACT_ENTRYIDS, it fails a PT_MV_FLAG comparison, even though it is multi-valued.
    ''' </summary>
    Public Const CdoPR_USER_X509_CERTIFICATE As Integer = 980422914
    Public Const CdoPR_VALID_FOLDER_MASK As Integer = 903806979
    Public Const CdoPR_VIEWS_ENTRYID As Integer = 904200450
    Public Const CdoPR_WEDDING_ANNIVERSARY As Integer = 977338432
    Public Const CdoPR_X400_CONTENT_TYPE As Integer = 3932418
    Public Const CdoPR_X400_DEFERRED_DELIVERY_CANCEL As Integer = 1040777227
    Public Const CdoPR_XPOS As Integer = 1057292291
    Public Const CdoPR_YPOS As Integer = 1057357827
    ''' <summary>
    ''' 2147352587 = &amp;H7FFE000B. The id &amp;H7FFE is near the top of the range that still gives
    ''' a positive Integer, and &amp;H0B means a Boolean.
    ''' </summary>
    Public Const CdoPR_ATTACHMENT_HIDDEN As Integer = 2147352587


    ''' <summary>
    ''' CdoPR_URL_COMP_NAME = 284360734 = &amp;H10F3001E, CdoPR_URL_NAME = 1728512030 =
    ''' &amp;H6707001E and CdoPR_URL_SERVER = 1716912158 = &amp;H6656001E. The three URL names
    ''' therefore sit in three unrelated id blocks, although all three are 8-bit strings.
    ''' </summary>
    Public Const CdoPR_URL_COMP_NAME As Integer = 284360734
    Public Const CdoPR_URL_NAME As Integer = 1728512030
    Public Const CdoPR_URL_SERVER As Integer = 1716912158


    ''' <summary>
    ''' The constants without the Cdo prefix use the same id/type layout. GetPropId returns only two
    ''' of them: PR_LAST_MODIFIER_NAME and PR_CREATOR_NAME.
    ''' </summary>
    Public Const PR_ABSTRACT As Integer = 1071251486
    Public Const PR_ACL_DATA As Integer = 1071644930
    ''' <summary>
    ''' PR_ACL_TABLE and PR_ACL_DATA share id &amp;H3FE0. The TABLE tag ends in &amp;H0D (PT_OBJECT)
    ''' and the DATA tag ends in &amp;H102 (PT_BINARY). PR_RULES_TABLE and PR_RULES_DATA do the same
    ''' with id &amp;H3FE1.
    ''' </summary>
    Public Const PR_ACL_TABLE As Integer = 1071644685
    Public Const PR_ACTIVE_USER_ENTRYID As Integer = 1716650242
    Public Const PR_ADDRBOOK_FOR_LOCAL_SITE_ENTRYID As Integer = 1713766658
    Public Const PR_ADDRESS_BOOK_DISPLAY_NAME As Integer = 1072168990
    Public Const PR_ADDRESS_BOOK_ENTRYID As Integer = 1715142914
    ''' <summary>
    ''' PR_ARRIVAL_TIME = 1717502016 = &amp;H665F0040, a SYSTIME. Many prefix-less PR_* tags have
    ''' &amp;H66xx ids. That block's base is 1711276032 (&amp;H66000000), so the id's low byte is
    ''' (tag - 1711276032) \ 65536, which is 95 = &amp;H5F here.
    ''' </summary>
    Public Const PR_ARRIVAL_TIME As Integer = 1717502016
    Public Const PR_ASSOC_MESSAGE_SIZE As Integer = 1723072515
    ''' <summary>
    ''' This is the same id as PR_ASSOC_MESSAGE_SIZE with type &amp;H14 instead of &amp;H03, which
    ''' is 17 higher.
    ''' </summary>
    Public Const PR_ASSOC_MESSAGE_SIZE_EXTENDED As Integer = 1723072532
    Public Const PR_ASSOC_MSG_W_ATTACH_COUNT As Integer = 1722679299
    Public Const PR_ATTACH_ON_ASSOC_MSG_COUNT As Integer = 1722941443
    Public Const PR_ATTACH_ON_NORMAL_MSG_COUNT As Integer = 1722875907
    Public Const PR_AUTO_ADD_NEW_SUBS As Integer = 1709506571
    Public Const PR_AUTO_RESPONSE_SUPPRESS As Integer = 1071579139
    Public Const PR_BILATERAL_INFO As Integer = 1071382786
    Public Const PR_CACHED_COLUMN_COUNT As Integer = 1722548227
    Public Const PR_CATEG_COUNT As Integer = 1722482691
    Public Const PR_CHANGE_ADVISOR As Integer = 1714683917
    Public Const PR_CHANGE_KEY As Integer = 1709310210
    ''' <summary>
    ''' PR_CHANGE_NOTIFICATION_GUID = 1714880584 = &amp;H66370048. Its type is PT_CLSID, so the
    ''' value is a 16-byte GUID.
    ''' </summary>
    Public Const PR_CHANGE_NOTIFICATION_GUID As Integer = 1714880584
    Public Const PR_CLIENT_ACTIONS As Integer = 1715798274
    Public Const PR_CODE_PAGE_ID As Integer = 1724055555
    Public Const PR_COLLECTOR As Integer = 1714290701
    Public Const PR_CONFLICT_ENTRYID As Integer = 1072693506
    Public Const PR_CONTACT_COUNT As Integer = 1723269123
    Public Const PR_CONTENT_SEARCH_KEY As Integer = 1717960962
    Public Const PR_CONTENTS_SYNCHRONIZER As Integer = 1714225165
    Public Const PR_CREATOR_ENTRYID As Integer = 1073283330
    ''' <summary>
    ''' PR_CREATOR_NAME = 1073217566 = &amp;H3FF8001E, an 8-bit string. PR_CREATOR_ENTRYID just
    ''' above is &amp;H3FF90102, the next id, with the binary type. GetPropId returns the name tag
    ''' for "Owner" and for "Assigned To".
    ''' </summary>
    Public Const PR_CREATOR_NAME As Integer = 1073217566
    Public Const PR_DAM_BACK_PATCHED As Integer = 1715929099
    Public Const PR_DAM_ORIGINAL_ENTRYID As Integer = 1715863810
    Public Const PR_DEFERRED_SEND_NUMBER As Integer = 1072365571
    ''' <summary>
    ''' PR_DEFERRED_SEND_TIME = 1072627776 = &amp;H3FEF0040, a SYSTIME. PR_DEFERRED_SEND_NUMBER
    ''' (&amp;H3FEB0003) and PR_DEFERRED_SEND_UNITS (&amp;H3FEC0003) are PT_LONG values four and
    ''' three ids below it.
    ''' </summary>
    Public Const PR_DEFERRED_SEND_TIME As Integer = 1072627776
    Public Const PR_DEFERRED_SEND_UNITS As Integer = 1072431107
    Public Const PR_DELEGATED_BY_RULE As Integer = 1071841291
    Public Const PR_DELETED_ASSOC_MESSAGE_SIZE_EXTENDED As Integer = 1721565204
    Public Const PR_DELETED_ASSOC_MSG_COUNT As Integer = 1715666947
    Public Const PR_DELETED_FOLDER_COUNT As Integer = 1715535875
    ''' <summary>
    ''' PR_DELETED_MESSAGE_SIZE_EXTENDED = 1721434132 = &amp;H669B0014. Its type is &amp;H14, the
    ''' same 64-bit type as PR_MESSAGE_SIZE_EXTENDED.
    ''' </summary>
    Public Const PR_DELETED_MESSAGE_SIZE_EXTENDED As Integer = 1721434132
    Public Const PR_DELETED_MSG_COUNT As Integer = 1715470339
    Public Const PR_DELETED_NORMAL_MESSAGE_SIZE_EXTENDED As Integer = 1721499668
    ''' <summary>
    ''' PR_DELETED_ON = 1720647744 = &amp;H668F0040, a SYSTIME in the &amp;H66xx block.
    ''' </summary>
    Public Const PR_DELETED_ON As Integer = 1720647744
    Public Const PR_DESIGN_IN_PROGRESS As Integer = 1071906827
    ''' <summary>
    ''' PR_DISABLE_FULL_FIDELITY = 284295179 = &amp;H10F2000B, a Boolean. It is one of the
    ''' prefix-less PR_ names in the &amp;H10xx block, between PR_OWA_URL (&amp;H10F1001E) and
    ''' CdoPR_URL_COMP_NAME (&amp;H10F3001E).
    ''' </summary>
    Public Const PR_DISABLE_FULL_FIDELITY As Integer = 284295179
    Public Const PR_DISABLE_WINSOCK As Integer = 1712848899
    Public Const PR_DL_REPORT_FLAGS As Integer = 1071316995
    Public Const PR_EFORMS_FOR_LOCALE_ENTRYID As Integer = 1713635586
    Public Const PR_EFORMS_LOCALE_ID As Integer = 1072234499
    Public Const PR_EFORMS_REGISTRY_ENTRYID As Integer = 1713438978
    ''' <summary>
    ''' Every PR_EMS_AB_* id is &amp;H8000 or above, so the signed Integer shows these tags as
    ''' negative. For example, -2143027197 is &amp;H80440003: id &amp;H8044, type PT_LONG. (tag And
    ''' &amp;HFFFF) still yields the type correctly for these. The id, however, needs (tag &gt;&gt;
    ''' 16) And &amp;HFFFF, because &gt;&gt; on a negative Integer is arithmetic and fills with sign
    ''' bits.
    ''' </summary>
    Public Const PR_EMS_AB_ACCESS_CATEGORY As Integer = -2143027197
    ''' <summary>
    ''' PR_EMS_AB_ACTIVATION_SCHEDULE = -2142961406. Adding 4294967296 gives 2152005890 =
    ''' &amp;H80450102, which is id &amp;H8045 with PT_BINARY. Converting any negative tag here to
    ''' hex by hand starts with that addition.
    ''' </summary>
    Public Const PR_EMS_AB_ACTIVATION_SCHEDULE As Integer = -2142961406
    Public Const PR_EMS_AB_ACTIVATION_STYLE As Integer = -2142896125
    ''' <summary>
    ''' PR_EMS_AB_ADDRESS_ENTRY_DISPLAY_TABLE = -2145976062 = &amp;H80170102. Despite TABLE in the
    ''' name, its type word is PT_BINARY, not PT_OBJECT.
    ''' </summary>
    Public Const PR_EMS_AB_ADDRESS_ENTRY_DISPLAY_TABLE As Integer = -2145976062
    Public Const PR_EMS_AB_ADDRESS_ENTRY_DISPLAY_TABLE_MSDOS As Integer = -2142830334
    Public Const PR_EMS_AB_ADDRESS_SYNTAX As Integer = -2145910526
    Public Const PR_EMS_AB_ADDRESS_TYPE As Integer = -2142765026
    Public Const PR_EMS_AB_ADMD As Integer = -2142699490
    Public Const PR_EMS_AB_ADMIN_DESCRIPTION As Integer = -2142633954
    Public Const PR_EMS_AB_ADMIN_DISPLAY_NAME As Integer = -2142568418
    Public Const PR_EMS_AB_ADMIN_EXTENSION_DLL As Integer = -2142502882
    Public Const PR_EMS_AB_ALIASED_OBJECT_NAME As Integer = -2142437346
    ''' <summary>
    ''' Each _O tag shares its property id with the plain name and differs from it by 17. The plain
    ''' tag ends in &amp;H1E (PT_STRING8) and the _O tag ends in &amp;H0D (PT_OBJECT). For example,
    ''' -2142437346 versus -2142437363.
    ''' </summary>
    Public Const PR_EMS_AB_ALIASED_OBJECT_NAME_O As Integer = -2142437363
    Public Const PR_EMS_AB_ALT_RECIPIENT As Integer = -2142371810
    ''' <summary>
    ''' The _BL tags end in &amp;H101E, a multi-valued string, while their _BL_O partners end in
    ''' &amp;H0D, so the two differ by &amp;H1011 = 4113. For example, -2142302178 versus
    ''' -2142306291.
    ''' </summary>
    Public Const PR_EMS_AB_ALT_RECIPIENT_BL As Integer = -2142302178
    Public Const PR_EMS_AB_ALT_RECIPIENT_BL_O As Integer = -2142306291
    Public Const PR_EMS_AB_ALT_RECIPIENT_O As Integer = -2142371827
    Public Const PR_EMS_AB_ANCESTOR_ID As Integer = -2142240510
    ''' <summary>
    ''' PR_EMS_AB_ANONYMOUS_ACCESS = -2121859061 = &amp;H8187000B, a Boolean at id &amp;H8187. The
    ''' ANONYMOUS_ACCOUNT tag just below has id &amp;H8C26, so ids in this block do not follow name
    ''' order either.
    ''' </summary>
    Public Const PR_EMS_AB_ANONYMOUS_ACCESS As Integer = -2121859061
    ''' <summary>
    ''' PR_EMS_AB_ANONYMOUS_ACCOUNT = -1943666658 = &amp;H8C26001E. Tags near -1.94 billion belong
    ''' to the &amp;H8Cxx ids, which are numerically far from the &amp;H80xx ids around them in the
    ''' list.
    ''' </summary>
    Public Const PR_EMS_AB_ANONYMOUS_ACCOUNT As Integer = -1943666658
    Public Const PR_EMS_AB_ASSOC_NT_ACCOUNT As Integer = -2144927486
    Public Const PR_EMS_AB_ASSOC_PROTOCOL_CFG_NNTP As Integer = -2119892962
    Public Const PR_EMS_AB_ASSOC_PROTOCOL_CFG_NNTP_O As Integer = -2119892979
    Public Const PR_EMS_AB_ASSOC_REMOTE_DXA As Integer = -2142171106
    Public Const PR_EMS_AB_ASSOC_REMOTE_DXA_O As Integer = -2142175219
    Public Const PR_EMS_AB_ASSOCIATION_LIFETIME As Integer = -2142109693
    Public Const PR_EMS_AB_ATTRIBUTE_CERTIFICATE As Integer = -1941630718
    Public Const PR_EMS_AB_AUTH_ORIG_BL As Integer = -2142040034
    Public Const PR_EMS_AB_AUTH_ORIG_BL_O As Integer = -2142044147
    Public Const PR_EMS_AB_AUTHENTICATION_TO_USE As Integer = -2120613858
    Public Const PR_EMS_AB_AUTHORITY_REVOCATION_LIST As Integer = -2144988926
    Public Const PR_EMS_AB_AUTHORIZED_DOMAIN As Integer = -2141978594
    Public Const PR_EMS_AB_AUTHORIZED_PASSWORD As Integer = -2141912830
    Public Const PR_EMS_AB_AUTHORIZED_PASSWORD_CONFIRM As Integer = -2121137918
    Public Const PR_EMS_AB_AUTHORIZED_USER As Integer = -2141847522
    ''' <summary>
    ''' PR_EMS_AB_AUTOREPLY = -2146762741 = &amp;H800B000B, a Boolean. AUTOREPLY_MESSAGE on the next
    ''' line is &amp;H800A001E, one id lower, with the string type.
    ''' </summary>
    Public Const PR_EMS_AB_AUTOREPLY As Integer = -2146762741
    Public Const PR_EMS_AB_AUTOREPLY_MESSAGE As Integer = -2146828258
    Public Const PR_EMS_AB_AUTOREPLY_SUBJECT As Integer = -2143420386
    Public Const PR_EMS_AB_AVAILABLE_AUTHORIZATION_PACKAGES As Integer = -2122248162
    Public Const PR_EMS_AB_AVAILABLE_DISTRIBUTIONS As Integer = -2121596898
    Public Const PR_EMS_AB_BRIDGEHEAD_SERVERS As Integer = -2123100130
    Public Const PR_EMS_AB_BRIDGEHEAD_SERVERS_O As Integer = -2123104243
    Public Const PR_EMS_AB_BUSINESS_CATEGORY As Integer = -2141777890
    Public Const PR_EMS_AB_BUSINESS_ROLES As Integer = -2145189630
    ''' <summary>
    ''' PR_EMS_AB_CA_CERTIFICATE = -2147282686 = &amp;H80031102, a multi-valued binary. (tag And
    ''' &amp;HFFFF) gives &amp;H1102 even though the tag is negative, because And with &amp;HFFFF
    ''' clears all the sign-extended high bits.
    ''' </summary>
    Public Const PR_EMS_AB_CA_CERTIFICATE As Integer = -2147282686
    Public Const PR_EMS_AB_CAN_CREATE_PF As Integer = -2141712354
    Public Const PR_EMS_AB_CAN_CREATE_PF_BL As Integer = -2141646818
    Public Const PR_EMS_AB_CAN_CREATE_PF_BL_O As Integer = -2141650931
    Public Const PR_EMS_AB_CAN_CREATE_PF_DL As Integer = -2141581282
    Public Const PR_EMS_AB_CAN_CREATE_PF_DL_BL As Integer = -2141515746
    Public Const PR_EMS_AB_CAN_CREATE_PF_DL_BL_O As Integer = -2141519859
    Public Const PR_EMS_AB_CAN_CREATE_PF_DL_O As Integer = -2141585395
    Public Const PR_EMS_AB_CAN_CREATE_PF_O As Integer = -2141716467
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF As Integer = -2141450210
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_BL As Integer = -2141384674
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_BL_O As Integer = -2141388787
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_DL As Integer = -2141319138
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_DL_BL As Integer = -2141253602
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_DL_BL_O As Integer = -2141257715
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_DL_O As Integer = -2141323251
    Public Const PR_EMS_AB_CAN_NOT_CREATE_PF_O As Integer = -2141454323
    Public Const PR_EMS_AB_CAN_PRESERVE_DNS As Integer = -2141192181
    Public Const PR_EMS_AB_CERTIFICATE_CHAIN_V3 As Integer = -1943600894
    Public Const PR_EMS_AB_CERTIFICATE_REVOCATION_LIST As Integer = -2146041598
    Public Const PR_EMS_AB_CERTIFICATE_REVOCATION_LIST_V1 As Integer = -1943469822
    Public Const PR_EMS_AB_CERTIFICATE_REVOCATION_LIST_V3 As Integer = -1943535358
    Public Const PR_EMS_AB_CHARACTER_SET As Integer = -2121990114
    Public Const PR_EMS_AB_CHARACTER_SET_LIST As Integer = -2122182626
    ''' <summary>
    ''' Ids close to &amp;HFFFF give small negative tags. For example, -520162 = &amp;HFFF8101E is
    ''' id &amp;HFFF8 with a multi-valued string type.
    ''' </summary>
    Public Const PR_EMS_AB_CHILD_RDNS As Integer = -520162
    Public Const PR_EMS_AB_CLIENT_ACCESS_ENABLED As Integer = -1943797749
    Public Const PR_EMS_AB_CLOCK_ALERT_OFFSET As Integer = -2141126653
    Public Const PR_EMS_AB_CLOCK_ALERT_REPAIR As Integer = -2141061109
    Public Const PR_EMS_AB_CLOCK_WARNING_OFFSET As Integer = -2140995581
    Public Const PR_EMS_AB_CLOCK_WARNING_REPAIR As Integer = -2140930037
    Public Const PR_EMS_AB_COMPROMISED_KEY_LIST As Integer = -2117861118
    Public Const PR_EMS_AB_COMPUTER_NAME As Integer = -2140864482
    Public Const PR_EMS_AB_CONNECTED_DOMAINS As Integer = -2140794850
    Public Const PR_EMS_AB_CONNECTION_LIST_FILTER As Integer = -2122317566
    Public Const PR_EMS_AB_CONNECTION_LIST_FILTER_TYPE As Integer = -2118909949
    Public Const PR_EMS_AB_CONNECTION_TYPE As Integer = -2118975477
    Public Const PR_EMS_AB_CONTAINER_INFO As Integer = -2140733437
    ''' <summary>
    ''' This holds -196605 = &amp;HFFFD0003 (id &amp;HFFFD, PT_LONG). PR_EMS_AB_DOS_ENTRYID below
    ''' holds the same number.
    ''' </summary>
    Public Const PR_EMS_AB_CONTAINERID As Integer = -196605
    Public Const PR_EMS_AB_CONTENT_TYPE As Integer = -2121924605
    Public Const PR_EMS_AB_CONTROL_MSG_FOLDER_ID As Integer = -2121793278
    Public Const PR_EMS_AB_CONTROL_MSG_RULES As Integer = -2121662206
    Public Const PR_EMS_AB_COST As Integer = -2140667901
    Public Const PR_EMS_AB_COUNTRY_NAME As Integer = -2140602338
    Public Const PR_EMS_AB_CROSS_CERTIFICATE_CRL As Integer = -1943006974
    Public Const PR_EMS_AB_CROSS_CERTIFICATE_PAIR As Integer = -2145054462
    Public Const PR_EMS_AB_DEFAULT_MESSAGE_FORMAT As Integer = -1942552565
    Public Const PR_EMS_AB_DELEGATE_USER As Integer = -1941372917
    Public Const PR_EMS_AB_DELIV_CONT_LENGTH As Integer = -2140536829
    Public Const PR_EMS_AB_DELIV_EITS As Integer = -2140466942
    Public Const PR_EMS_AB_DELIV_EXT_CONT_TYPES As Integer = -2140401406
    Public Const PR_EMS_AB_DELIVER_AND_REDIRECT As Integer = -2140340213
    Public Const PR_EMS_AB_DELIVERY_MECHANISM As Integer = -2140274685
    Public Const PR_EMS_AB_DELTA_REVOCATION_LIST As Integer = -1941565182
    Public Const PR_EMS_AB_DESCRIPTION As Integer = -2140205026
    Public Const PR_EMS_AB_DESTINATION_INDICATOR As Integer = -2140139490
    Public Const PR_EMS_AB_DIAGNOSTIC_REG_KEY As Integer = -2140078050
    Public Const PR_EMS_AB_DISABLE_DEFERRED_COMMIT As Integer = -1943863285
    Public Const PR_EMS_AB_DISABLED_GATEWAY_PROXY As Integer = -2117922786
    ''' <summary>
    ''' PR_EMS_AB_DISPLAY_NAME_OVERRIDE = -2147418101 = &amp;H8001000B. Id &amp;H8001 lies just
    ''' above the sign boundary, so this tag is within 65547 of the most negative Integer.
    ''' </summary>
    Public Const PR_EMS_AB_DISPLAY_NAME_OVERRIDE As Integer = -2147418101
    ''' <summary>
    ''' This is the same positive number as CdoPR_7BIT_DISPLAY_NAME (973013022). It is one of the
    ''' few PR_EMS_AB_* names whose tag is not negative.
    ''' </summary>
    Public Const PR_EMS_AB_DISPLAY_NAME_PRINTABLE As Integer = 973013022
    Public Const PR_EMS_AB_DISPLAY_NAME_SUFFIX As Integer = -1941700578
    Public Const PR_EMS_AB_DL_MEM_REJECT_PERMS_BL As Integer = -2140008418
    Public Const PR_EMS_AB_DL_MEM_REJECT_PERMS_BL_O As Integer = -2140012531
    Public Const PR_EMS_AB_DL_MEM_SUBMIT_PERMS_BL As Integer = -2139942882
    Public Const PR_EMS_AB_DL_MEM_SUBMIT_PERMS_BL_O As Integer = -2139946995
    Public Const PR_EMS_AB_DL_MEMBER_RULE As Integer = -2139877118
    Public Const PR_EMS_AB_DMD_NAME As Integer = -1940520930
    Public Const PR_EMS_AB_DO_OAB_VERSION As Integer = -1942355965
    Public Const PR_EMS_AB_DOMAIN_DEF_ALT_RECIP As Integer = -2139815906
    Public Const PR_EMS_AB_DOMAIN_DEF_ALT_RECIP_O As Integer = -2139815923
    Public Const PR_EMS_AB_DOMAIN_NAME As Integer = -2139750370
    ''' <summary>
    ''' This is the same value as PR_EMS_AB_CONTAINERID, so a switch on tag values cannot have a
    ''' separate branch for each of them.
    ''' </summary>
    Public Const PR_EMS_AB_DOS_ENTRYID As Integer = -196605
    Public Const PR_EMS_AB_DSA_SIGNATURE As Integer = -2139684606
    Public Const PR_EMS_AB_DXA_ADMIN_COPY As Integer = -2139619317
    Public Const PR_EMS_AB_DXA_ADMIN_FORWARD As Integer = -2139553781
    Public Const PR_EMS_AB_DXA_ADMIN_UPDATE As Integer = -2139488253
    Public Const PR_EMS_AB_DXA_APPEND_REQCN As Integer = -2139422709
    Public Const PR_EMS_AB_DXA_CONF_CONTAINER_LIST As Integer = -2139353058
    Public Const PR_EMS_AB_DXA_CONF_CONTAINER_LIST_O As Integer = -2139357171
    Public Const PR_EMS_AB_DXA_CONF_REQ_TIME As Integer = -2139291584
    Public Const PR_EMS_AB_DXA_CONF_SEQ As Integer = -2139226082
    Public Const PR_EMS_AB_DXA_CONF_SEQ_USN As Integer = -2139160573
    Public Const PR_EMS_AB_DXA_EXCHANGE_OPTIONS As Integer = -2139095037
    Public Const PR_EMS_AB_DXA_EXPORT_NOW As Integer = -2139029493
    Public Const PR_EMS_AB_DXA_FLAGS As Integer = -2138963965
    Public Const PR_EMS_AB_DXA_IMP_SEQ As Integer = -2138898402
    Public Const PR_EMS_AB_DXA_IMP_SEQ_TIME As Integer = -2138832832
    Public Const PR_EMS_AB_DXA_IMP_SEQ_USN As Integer = -2138767357
    Public Const PR_EMS_AB_DXA_IMPORT_NOW As Integer = -2138701813
    Public Const PR_EMS_AB_DXA_IN_TEMPLATE_MAP As Integer = -2138632162
    Public Const PR_EMS_AB_DXA_LOCAL_ADMIN As Integer = -2138570722
    Public Const PR_EMS_AB_DXA_LOCAL_ADMIN_O As Integer = -2138570739
    Public Const PR_EMS_AB_DXA_LOGGING_LEVEL As Integer = -2138505213
    Public Const PR_EMS_AB_DXA_NATIVE_ADDRESS_TYPE As Integer = -2138439650
    Public Const PR_EMS_AB_DXA_OUT_TEMPLATE_MAP As Integer = -2138370018
    Public Const PR_EMS_AB_DXA_PASSWORD As Integer = -2138308578
    Public Const PR_EMS_AB_DXA_PREV_EXCHANGE_OPTIONS As Integer = -2138243069
    Public Const PR_EMS_AB_DXA_PREV_EXPORT_NATIVE_ONLY As Integer = -2138177525
    Public Const PR_EMS_AB_DXA_PREV_IN_EXCHANGE_SENSITIVITY As Integer = -2138111997
    Public Const PR_EMS_AB_DXA_PREV_REMOTE_ENTRIES As Integer = -2138046434
    Public Const PR_EMS_AB_DXA_PREV_REMOTE_ENTRIES_O As Integer = -2138046451
    Public Const PR_EMS_AB_DXA_PREV_REPLICATION_SENSITIVITY As Integer = -2137980925
    Public Const PR_EMS_AB_DXA_PREV_TEMPLATE_OPTIONS As Integer = -2137915389
    Public Const PR_EMS_AB_DXA_PREV_TYPES As Integer = -2137849853
    Public Const PR_EMS_AB_DXA_RECIPIENT_CP As Integer = -2137784290
    Public Const PR_EMS_AB_DXA_REMOTE_CLIENT As Integer = -2137718754
    Public Const PR_EMS_AB_DXA_REMOTE_CLIENT_O As Integer = -2137718771
    Public Const PR_EMS_AB_DXA_REQ_SEQ As Integer = -2137653218
    Public Const PR_EMS_AB_DXA_REQ_SEQ_TIME As Integer = -2137587648
    Public Const PR_EMS_AB_DXA_REQ_SEQ_USN As Integer = -2137522173
    Public Const PR_EMS_AB_DXA_REQNAME As Integer = -2137456610
    Public Const PR_EMS_AB_DXA_SVR_SEQ As Integer = -2137391074
    Public Const PR_EMS_AB_DXA_SVR_SEQ_TIME As Integer = -2137325504
    Public Const PR_EMS_AB_DXA_SVR_SEQ_USN As Integer = -2137260029
    Public Const PR_EMS_AB_DXA_TASK As Integer = -2137194493
    Public Const PR_EMS_AB_DXA_TEMPLATE_OPTIONS As Integer = -2137128957
    Public Const PR_EMS_AB_DXA_TEMPLATE_TIMESTAMP As Integer = -2137063360
    Public Const PR_EMS_AB_DXA_TYPES As Integer = -2136997885
    Public Const PR_EMS_AB_DXA_UNCONF_CONTAINER_LIST As Integer = -2136928226
    Public Const PR_EMS_AB_DXA_UNCONF_CONTAINER_LIST_O As Integer = -2136932339
    Public Const PR_EMS_AB_EMPLOYEE_NUMBER As Integer = -1939406818
    Public Const PR_EMS_AB_EMPLOYEE_TYPE As Integer = -1939275746
    Public Const PR_EMS_AB_ENABLE_COMPATIBILITY As Integer = -1942880245
    Public Const PR_EMS_AB_ENABLED As Integer = -1943994357
    Public Const PR_EMS_AB_ENABLED_AUTHORIZATION_PACKAGES As Integer = -2122051554
    Public Const PR_EMS_AB_ENABLED_PROTOCOL_CFG As Integer = -2119696373
    Public Const PR_EMS_AB_ENABLED_PROTOCOLS As Integer = -2122383357
    Public Const PR_EMS_AB_ENCAPSULATION_METHOD As Integer = -2136866813
    Public Const PR_EMS_AB_ENCRYPT As Integer = -2136801269
    Public Const PR_EMS_AB_ENCRYPT_ALG_LIST_NA As Integer = -2143285218
    Public Const PR_EMS_AB_ENCRYPT_ALG_LIST_OTHER As Integer = -2143219682
    Public Const PR_EMS_AB_ENCRYPT_ALG_SELECTED_NA As Integer = -2143092706
    Public Const PR_EMS_AB_ENCRYPT_ALG_SELECTED_OTHER As Integer = -2143485922
    Public Const PR_EMS_AB_EXPAND_DLS_LOCALLY As Integer = -2136735733
    Public Const PR_EMS_AB_EXPIRATION_TIME As Integer = -2144862144
    Public Const PR_EMS_AB_EXPORT_CONTAINERS As Integer = -2136666082
    Public Const PR_EMS_AB_EXPORT_CONTAINERS_O As Integer = -2136670195
    Public Const PR_EMS_AB_EXPORT_CUSTOM_RECIPIENTS As Integer = -2136604661
    Public Const PR_EMS_AB_EXTENDED_CHARS_ALLOWED As Integer = -2136539125
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_1 As Integer = -2144534498
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_10 As Integer = -2143944674
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_11 As Integer = -1940455394
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_12 As Integer = -1940389858
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_13 As Integer = -1940324322
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_14 As Integer = -1939865570
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_15 As Integer = -1939800034
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_2 As Integer = -2144468962
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_3 As Integer = -2144403426
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_4 As Integer = -2144337890
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_5 As Integer = -2144272354
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_6 As Integer = -2144206818
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_7 As Integer = -2144141282
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_8 As Integer = -2144075746
    Public Const PR_EMS_AB_EXTENSION_ATTRIBUTE_9 As Integer = -2144010210
    Public Const PR_EMS_AB_EXTENSION_DATA As Integer = -2136469246
    Public Const PR_EMS_AB_EXTENSION_NAME As Integer = -2136403938
    Public Const PR_EMS_AB_EXTENSION_NAME_INHERITED As Integer = -2136338402
    Public Const PR_EMS_AB_FACSIMILE_TELEPHONE_NUMBER As Integer = -2136272638
    Public Const PR_EMS_AB_FILE_VERSION As Integer = -2136211198
    Public Const PR_EMS_AB_FILTER_LOCAL_ADDRESSES As Integer = -2136145909
    ''' <summary>
    ''' PR_EMS_AB_FOLDER_PATHNAME = -2147221474 = &amp;H8004001E. It is a different id from the
    ''' prefix-less PR_FOLDER_PATHNAME (1723138078 = &amp;H66B5001E), although both are 8-bit
    ''' strings.
    ''' </summary>
    Public Const PR_EMS_AB_FOLDER_PATHNAME As Integer = -2147221474
    Public Const PR_EMS_AB_FOLDERS_CONTAINER As Integer = -2136080354
    Public Const PR_EMS_AB_FOLDERS_CONTAINER_O As Integer = -2136080371
    Public Const PR_EMS_AB_FORM_DATA As Integer = -1939537662
    Public Const PR_EMS_AB_FORWARDING_ADDRESS As Integer = -1939603426
    Public Const PR_EMS_AB_GARBAGE_COLL_PERIOD As Integer = -2136014845
    Public Const PR_EMS_AB_GATEWAY_LOCAL_CRED As Integer = -2135949282
    Public Const PR_EMS_AB_GATEWAY_LOCAL_DESIG As Integer = -2135883746
    Public Const PR_EMS_AB_GATEWAY_PROXY As Integer = -2135814114
    Public Const PR_EMS_AB_GATEWAY_ROUTING_TREE As Integer = -2135752446
    Public Const PR_EMS_AB_GENERATION_QUALIFIER As Integer = -1940717538
    Public Const PR_EMS_AB_GROUP_BY_ATTR_1 As Integer = -2118713314
    Public Const PR_EMS_AB_GROUP_BY_ATTR_2 As Integer = -2118647778
    Public Const PR_EMS_AB_GROUP_BY_ATTR_3 As Integer = -2118582242
    Public Const PR_EMS_AB_GROUP_BY_ATTR_4 As Integer = -2118516706
    Public Const PR_EMS_AB_GROUP_BY_ATTR_VALUE_DN As Integer = -1944453090
    Public Const PR_EMS_AB_GROUP_BY_ATTR_VALUE_DN_O As Integer = -1944453107
    Public Const PR_EMS_AB_GROUP_BY_ATTR_VALUE_STR As Integer = -1944518626
    Public Const PR_EMS_AB_GWART_LAST_MODIFIED As Integer = -2135687104
    Public Const PR_EMS_AB_HAS_FULL_REPLICA_NCS As Integer = -2135617506
    Public Const PR_EMS_AB_HAS_FULL_REPLICA_NCS_O As Integer = -2135621619
    Public Const PR_EMS_AB_HAS_MASTER_NCS As Integer = -2135551970
    Public Const PR_EMS_AB_HAS_MASTER_NCS_O As Integer = -2135556083
    Public Const PR_EMS_AB_HELP_DATA16 As Integer = -2143682302
    Public Const PR_EMS_AB_HELP_DATA32 As Integer = -2146434814
    Public Const PR_EMS_AB_HELP_FILE_NAME As Integer = -2143616994
    Public Const PR_EMS_AB_HEURISTICS As Integer = -2135490557
    Public Const PR_EMS_AB_HIDE_DL_MEMBERSHIP As Integer = -2135425013
    Public Const PR_EMS_AB_HIDE_FROM_ADDRESS_BOOK As Integer = -2135359477
    ''' <summary>
    ''' PR_EMS_AB_HIERARCHY_PATH = -458722 = &amp;HFFF9001E. A tag from -524288 up to -1 has an id
    ''' from &amp;HFFF8 to &amp;HFFFF, which is why the small negative numbers in this list all
    ''' belong to those top ids.
    ''' </summary>
    Public Const PR_EMS_AB_HIERARCHY_PATH As Integer = -458722
    Public Const PR_EMS_AB_HOME_MDB As Integer = -2147090402
    Public Const PR_EMS_AB_HOME_MDB_BL As Integer = -2146168802
    Public Const PR_EMS_AB_HOME_MDB_BL_O As Integer = -2146172915
    Public Const PR_EMS_AB_HOME_MDB_O As Integer = -2147090419
    Public Const PR_EMS_AB_HOME_MTA As Integer = -2147024866
    Public Const PR_EMS_AB_HOME_MTA_O As Integer = -2147024883
    Public Const PR_EMS_AB_HOME_PUBLIC_SERVER As Integer = -2143354850
    Public Const PR_EMS_AB_HOME_PUBLIC_SERVER_O As Integer = -2143354867
    Public Const PR_EMS_AB_HOUSE_IDENTIFIER As Integer = -1940652002
    Public Const PR_EMS_AB_HTTP_PUB_AB_ATTRIBUTES As Integer = -2119626722
    Public Const PR_EMS_AB_HTTP_PUB_GAL As Integer = -2120548341
    Public Const PR_EMS_AB_HTTP_PUB_GAL_LIMIT As Integer = -2120482813
    Public Const PR_EMS_AB_HTTP_PUB_PF As Integer = -2120347390
    Public Const PR_EMS_AB_HTTP_SERVERS As Integer = -2119495650
    Public Const PR_EMS_AB_IMPORT_CONTAINER As Integer = -2135293922
    Public Const PR_EMS_AB_IMPORT_CONTAINER_O As Integer = -2135293939
    Public Const PR_EMS_AB_IMPORT_SENSITIVITY As Integer = -2135228413
    Public Const PR_EMS_AB_IMPORTED_FROM As Integer = -2143158242
    Public Const PR_EMS_AB_INBOUND_ACCEPT_ALL As Integer = -1944059893
    Public Const PR_EMS_AB_INBOUND_DN As Integer = -1944190946
    Public Const PR_EMS_AB_INBOUND_DN_O As Integer = -1944190963
    Public Const PR_EMS_AB_INBOUND_HOST As Integer = -2121396194
    Public Const PR_EMS_AB_INBOUND_NEWSFEED As Integer = -2121072610
    Public Const PR_EMS_AB_INBOUND_NEWSFEED_TYPE As Integer = -1944125429
    Public Const PR_EMS_AB_INBOUND_SITES As Integer = -2135158754
    Public Const PR_EMS_AB_INBOUND_SITES_O As Integer = -2135162867
    Public Const PR_EMS_AB_INCOMING_MSG_SIZE_LIMIT As Integer = -2121269245
    Public Const PR_EMS_AB_INCOMING_PASSWORD As Integer = -2119237374
    Public Const PR_EMS_AB_INSADMIN As Integer = -2117795810
    Public Const PR_EMS_AB_INSADMIN_O As Integer = -2117795827
    Public Const PR_EMS_AB_INSTANCE_TYPE As Integer = -2135097341
    Public Const PR_EMS_AB_INTERNATIONAL_ISDN_NUMBER As Integer = -2135027682
    Public Const PR_EMS_AB_INVOCATION_ID As Integer = -2134966014
    Public Const PR_EMS_AB_IS_DELETED As Integer = -2134900725
    ''' <summary>
    ''' PR_EMS_AB_IS_MASTER = -327669 = &amp;HFFFB000B, a Boolean at id &amp;HFFFB.
    ''' </summary>
    Public Const PR_EMS_AB_IS_MASTER As Integer = -327669
    Public Const PR_EMS_AB_IS_MEMBER_OF_DL As Integer = -2146959347
    Public Const PR_EMS_AB_IS_MEMBER_OF_DL_T As Integer = -2146959330
    Public Const PR_EMS_AB_IS_SINGLE_VALUED As Integer = -2134835189
    Public Const PR_EMS_AB_KCC_STATUS As Integer = -2134765310
    Public Const PR_EMS_AB_KM_SERVER As Integer = -2146631650
    Public Const PR_EMS_AB_KM_SERVER_O As Integer = -2146631667
    Public Const PR_EMS_AB_KNOWLEDGE_INFORMATION As Integer = -2134700002
    Public Const PR_EMS_AB_LABELEDURI As Integer = -1940848610
    Public Const PR_EMS_AB_LANGUAGE As Integer = -2122842109
    Public Const PR_EMS_AB_LANGUAGE_ISO639 As Integer = -1939079138
    Public Const PR_EMS_AB_LDAP_DISPLAY_NAME As Integer = -2123296738
    Public Const PR_EMS_AB_LDAP_SEARCH_CFG As Integer = -1944256509
    Public Const PR_EMS_AB_LINE_WRAP As Integer = -2134638589
    Public Const PR_EMS_AB_LINK_ID As Integer = -2134573053
    Public Const PR_EMS_AB_LIST_PUBLIC_FOLDERS As Integer = -1940914165
    Public Const PR_EMS_AB_LOCAL_BRIDGE_HEAD As Integer = -2134507490
    Public Const PR_EMS_AB_LOCAL_BRIDGE_HEAD_ADDRESS As Integer = -2134441954
    Public Const PR_EMS_AB_LOCAL_INITIAL_TURN As Integer = -2134376437
    Public Const PR_EMS_AB_LOCAL_SCOPE As Integer = -2134306786
    Public Const PR_EMS_AB_LOCAL_SCOPE_O As Integer = -2134310899
    Public Const PR_EMS_AB_LOG_FILENAME As Integer = -2134245346
    Public Const PR_EMS_AB_LOG_ROLLOVER_INTERVAL As Integer = -2134179837
    Public Const PR_EMS_AB_MAIL_DROP As Integer = -1939668962
    Public Const PR_EMS_AB_MAINTAIN_AUTOREPLY_HISTORY As Integer = -2134114293
    ''' <summary>
    ''' MANAGER ends in &amp;H0D (-2147155955 = &amp;H8005000D) and MANAGER_T is the same id ending
    ''' in &amp;H1E, which makes it 17 higher. MEMBER/_T, IS_MEMBER_OF_DL/_T and PUBLIC_DELEGATES/_T
    ''' follow the same pattern.
    ''' </summary>
    Public Const PR_EMS_AB_MANAGER As Integer = -2147155955
    Public Const PR_EMS_AB_MANAGER_T As Integer = -2147155938
    Public Const PR_EMS_AB_MAPI_DISPLAY_TYPE As Integer = -2134048765
    Public Const PR_EMS_AB_MAPI_ID As Integer = -2133983229
    Public Const PR_EMS_AB_MAXIMUM_OBJECT_ID As Integer = -2123824894
    Public Const PR_EMS_AB_MDB_BACKOFF_INTERVAL As Integer = -2133917693
    Public Const PR_EMS_AB_MDB_MSG_TIME_OUT_PERIOD As Integer = -2133852157
    Public Const PR_EMS_AB_MDB_OVER_QUOTA_LIMIT As Integer = -2133786621
    Public Const PR_EMS_AB_MDB_STORAGE_QUOTA As Integer = -2133721085
    Public Const PR_EMS_AB_MDB_UNREAD_LIMIT As Integer = -2133655549
    Public Const PR_EMS_AB_MDB_USE_DEFAULTS As Integer = -2133590005
    Public Const PR_EMS_AB_MEMBER As Integer = -2146893811
    Public Const PR_EMS_AB_MEMBER_T As Integer = -2146893794
    Public Const PR_EMS_AB_MESSAGE_TRACKING_ENABLED As Integer = -2133524469
    Public Const PR_EMS_AB_MIME_TYPES As Integer = -1944321790
    Public Const PR_EMS_AB_MODERATED As Integer = -2119434229
    Public Const PR_EMS_AB_MODERATOR As Integer = -2120679394
    Public Const PR_EMS_AB_MONITOR_CLOCK As Integer = -2133458933
    Public Const PR_EMS_AB_MONITOR_SERVERS As Integer = -2133393397
    Public Const PR_EMS_AB_MONITOR_SERVICES As Integer = -2133327861
    Public Const PR_EMS_AB_MONITORED_CONFIGURATIONS As Integer = -2133258210
    Public Const PR_EMS_AB_MONITORED_CONFIGURATIONS_O As Integer = -2133262323
    Public Const PR_EMS_AB_MONITORED_SERVERS As Integer = -2133192674
    Public Const PR_EMS_AB_MONITORED_SERVERS_O As Integer = -2133196787
    Public Const PR_EMS_AB_MONITORED_SERVICES As Integer = -2133127138
    Public Const PR_EMS_AB_MONITORING_ALERT_DELAY As Integer = -2133065725
    Public Const PR_EMS_AB_MONITORING_ALERT_UNITS As Integer = -2133000189
    Public Const PR_EMS_AB_MONITORING_AVAILABILITY_STYLE As Integer = -2132934653
    Public Const PR_EMS_AB_MONITORING_AVAILABILITY_WINDOW As Integer = -2132868862
    Public Const PR_EMS_AB_MONITORING_CACHED_VIA_MAIL As Integer = -2132799458
    Public Const PR_EMS_AB_MONITORING_CACHED_VIA_MAIL_O As Integer = -2132803571
    Public Const PR_EMS_AB_MONITORING_CACHED_VIA_RPC As Integer = -2132733922
    Public Const PR_EMS_AB_MONITORING_CACHED_VIA_RPC_O As Integer = -2132738035
    Public Const PR_EMS_AB_MONITORING_ESCALATION_PROCEDURE As Integer = -2132668158
    Public Const PR_EMS_AB_MONITORING_HOTSITE_POLL_INTERVAL As Integer = -2132606973
    Public Const PR_EMS_AB_MONITORING_HOTSITE_POLL_UNITS As Integer = -2132541437
    Public Const PR_EMS_AB_MONITORING_MAIL_UPDATE_INTERVAL As Integer = -2132475901
    Public Const PR_EMS_AB_MONITORING_MAIL_UPDATE_UNITS As Integer = -2132410365
    Public Const PR_EMS_AB_MONITORING_NORMAL_POLL_INTERVAL As Integer = -2132344829
    Public Const PR_EMS_AB_MONITORING_NORMAL_POLL_UNITS As Integer = -2132279293
    Public Const PR_EMS_AB_MONITORING_RECIPIENTS As Integer = -2132209634
    Public Const PR_EMS_AB_MONITORING_RECIPIENTS_NDR As Integer = -2132144098
    Public Const PR_EMS_AB_MONITORING_RECIPIENTS_NDR_O As Integer = -2132148211
    Public Const PR_EMS_AB_MONITORING_RECIPIENTS_O As Integer = -2132213747
    Public Const PR_EMS_AB_MONITORING_RPC_UPDATE_INTERVAL As Integer = -2132082685
    Public Const PR_EMS_AB_MONITORING_RPC_UPDATE_UNITS As Integer = -2132017149
    Public Const PR_EMS_AB_MONITORING_WARNING_DELAY As Integer = -2131951613
    Public Const PR_EMS_AB_MONITORING_WARNING_UNITS As Integer = -2131886077
    Public Const PR_EMS_AB_MTA_LOCAL_CRED As Integer = -2131820514
    Public Const PR_EMS_AB_MTA_LOCAL_DESIG As Integer = -2131754978
    Public Const PR_EMS_AB_N_ADDRESS As Integer = -2131689214
    Public Const PR_EMS_AB_N_ADDRESS_TYPE As Integer = -2131623933
    Public Const PR_EMS_AB_NETWORK_ADDRESS As Integer = -2123362274
    Public Const PR_EMS_AB_NEWSFEED_TYPE As Integer = -2121007101
    Public Const PR_EMS_AB_NEWSGROUP As Integer = -2120744930
    Public Const PR_EMS_AB_NEWSGROUP_LIST As Integer = -2120875774
    Public Const PR_EMS_AB_NNTP_CHARACTER_SET As Integer = -2122514402
    Public Const PR_EMS_AB_NNTP_CONTENT_FORMAT As Integer = -2122973154
    Public Const PR_EMS_AB_NNTP_DISTRIBUTIONS As Integer = -2120806370
    Public Const PR_EMS_AB_NNTP_DISTRIBUTIONS_FLAG As Integer = -2119958517
    Public Const PR_EMS_AB_NNTP_NEWSFEEDS As Integer = -2119823330
    Public Const PR_EMS_AB_NNTP_NEWSFEEDS_O As Integer = -2119827443
    Public Const PR_EMS_AB_NT_MACHINE_NAME As Integer = -2131558370
    Public Const PR_EMS_AB_NT_SECURITY_DESCRIPTOR As Integer = -2146238206
    Public Const PR_EMS_AB_NUM_OF_OPEN_RETRIES As Integer = -2131492861
    Public Const PR_EMS_AB_NUM_OF_TRANSFER_RETRIES As Integer = -2131427325
    Public Const PR_EMS_AB_OBJ_DIST_NAME As Integer = -2143551458
    Public Const PR_EMS_AB_OBJ_DIST_NAME_O As Integer = -2143551475
    Public Const PR_EMS_AB_OBJ_VIEW_CONTAINERS As Integer = -2117660642
    Public Const PR_EMS_AB_OBJ_VIEW_CONTAINERS_O As Integer = -2117664755
    Public Const PR_EMS_AB_OBJECT_CLASS_CATEGORY As Integer = -2131361789
    ''' <summary>
    ''' PR_EMS_AB_OBJECT_OID = -392958 = &amp;HFFFA0102, a binary at id &amp;HFFFA.
    ''' </summary>
    Public Const PR_EMS_AB_OBJECT_OID As Integer = -392958
    Public Const PR_EMS_AB_OBJECT_VERSION As Integer = -2131296253
    Public Const PR_EMS_AB_OFF_LINE_AB_CONTAINERS As Integer = -2131226594
    Public Const PR_EMS_AB_OFF_LINE_AB_CONTAINERS_O As Integer = -2131230707
    Public Const PR_EMS_AB_OFF_LINE_AB_SCHEDULE As Integer = -2131164926
    Public Const PR_EMS_AB_OFF_LINE_AB_SERVER As Integer = -2131099618
    Public Const PR_EMS_AB_OFF_LINE_AB_SERVER_O As Integer = -2131099635
    Public Const PR_EMS_AB_OFF_LINE_AB_STYLE As Integer = -2131034109
    Public Const PR_EMS_AB_OID_TYPE As Integer = -2130968573
    Public Const PR_EMS_AB_OM_OBJECT_CLASS As Integer = -2130902782
    Public Const PR_EMS_AB_OM_SYNTAX As Integer = -2130837501
    Public Const PR_EMS_AB_OOF_REPLY_TO_ORIGINATOR As Integer = -2130771957
    Public Const PR_EMS_AB_OPEN_RETRY_INTERVAL As Integer = -2130706429
    Public Const PR_EMS_AB_ORGANIZATION_NAME As Integer = -2130636770
    Public Const PR_EMS_AB_ORGANIZATIONAL_UNIT_NAME As Integer = -2130571234
    Public Const PR_EMS_AB_ORIGINAL_DISPLAY_TABLE As Integer = -2130509566
    Public Const PR_EMS_AB_ORIGINAL_DISPLAY_TABLE_MSDOS As Integer = -2130444030
    ''' <summary>
    ''' PR_EMS_AB_OTHER_RECIPS = -268435443 = &amp;HF000000D, which is id &amp;HF000 with PT_OBJECT.
    ''' Its neighbours in the list are &amp;H80xx ids close to -2.1 billion.
    ''' </summary>
    Public Const PR_EMS_AB_OTHER_RECIPS As Integer = -268435443
    Public Const PR_EMS_AB_OUTBOUND_HOST As Integer = -2121465598
    Public Const PR_EMS_AB_OUTBOUND_HOST_TYPE As Integer = -2119172085
    Public Const PR_EMS_AB_OUTBOUND_NEWSFEED As Integer = -2120941538
    Public Const PR_EMS_AB_OUTBOUND_SITES As Integer = -2130374626
    Public Const PR_EMS_AB_OUTBOUND_SITES_O As Integer = -2130378739
    Public Const PR_EMS_AB_OUTGOING_MSG_SIZE_LIMIT As Integer = -2121334781
    Public Const PR_EMS_AB_OVERRIDE_NNTP_CONTENT_FORMAT As Integer = -2117730293
    Public Const PR_EMS_AB_OWA_SERVER As Integer = -1939472354
    Public Const PR_EMS_AB_OWNER As Integer = -2146697186
    Public Const PR_EMS_AB_OWNER_BL As Integer = -2145120226
    Public Const PR_EMS_AB_OWNER_BL_O As Integer = -2145124339
    Public Const PR_EMS_AB_OWNER_O As Integer = -2146697203
    Public Const PR_EMS_AB_P_SELECTOR As Integer = -2130312958
    Public Const PR_EMS_AB_P_SELECTOR_INBOUND As Integer = -2130247422
    ''' <summary>
    ''' PR_EMS_AB_PARENT_ENTRYID = -261886 = &amp;HFFFC0102, a binary at id &amp;HFFFC.
    ''' </summary>
    Public Const PR_EMS_AB_PARENT_ENTRYID As Integer = -261886
    Public Const PR_EMS_AB_PER_MSG_DIALOG_DISPLAY_TABLE As Integer = -2130181886
    Public Const PR_EMS_AB_PER_RECIP_DIALOG_DISPLAY_TABLE As Integer = -2130116350
    Public Const PR_EMS_AB_PERIOD_REP_SYNC_TIMES As Integer = -2130050814
    Public Const PR_EMS_AB_PERIOD_REPL_STAGGER As Integer = -2129985533
    Public Const PR_EMS_AB_PERSONAL_TITLE As Integer = -1939144674
    Public Const PR_EMS_AB_PF_CONTACTS As Integer = -2143809506
    Public Const PR_EMS_AB_PF_CONTACTS_O As Integer = -2143813619
    Public Const PR_EMS_AB_POP_CHARACTER_SET As Integer = -2122776546
    Public Const PR_EMS_AB_POP_CONTENT_FORMAT As Integer = -2122907618
    Public Const PR_EMS_AB_PORT_NUMBER As Integer = -2118844413
    Public Const PR_EMS_AB_POSTAL_ADDRESS As Integer = -2129915646
    Public Const PR_EMS_AB_PREFERRED_DELIVERY_METHOD As Integer = -2129850365
    Public Const PR_EMS_AB_PRESERVE_INTERNET_CONTENT As Integer = -1943928821
    Public Const PR_EMS_AB_PRMD As Integer = -2129788898
    Public Const PR_EMS_AB_PROMO_EXPIRATION As Integer = -2117992384
    Public Const PR_EMS_AB_PROTOCOL_SETTINGS As Integer = -2118774754
    Public Const PR_EMS_AB_PROXY_ADDRESSES As Integer = -2146496482
    Public Const PR_EMS_AB_PROXY_GENERATION_ENABLED As Integer = -2119106549
    Public Const PR_EMS_AB_PROXY_GENERATOR_DLL As Integer = -2129723362
    Public Const PR_EMS_AB_PUBLIC_DELEGATES As Integer = -2146107379
    Public Const PR_EMS_AB_PUBLIC_DELEGATES_BL As Integer = -2129653730
    Public Const PR_EMS_AB_PUBLIC_DELEGATES_BL_O As Integer = -2129657843
    Public Const PR_EMS_AB_PUBLIC_DELEGATES_T As Integer = -2146107362
    Public Const PR_EMS_AB_QUOTA_NOTIFICATION_SCHEDULE As Integer = -2129592062
    Public Const PR_EMS_AB_QUOTA_NOTIFICATION_STYLE As Integer = -2129526781
    Public Const PR_EMS_AB_RANGE_LOWER As Integer = -2129461245
    Public Const PR_EMS_AB_RANGE_UPPER As Integer = -2129395709
    Public Const PR_EMS_AB_RAS_ACCOUNT As Integer = -2119368674
    Public Const PR_EMS_AB_RAS_CALLBACK_NUMBER As Integer = -2129330146
    Public Const PR_EMS_AB_RAS_PASSWORD As Integer = -2119302910
    Public Const PR_EMS_AB_RAS_PHONE_NUMBER As Integer = -2129264610
    Public Const PR_EMS_AB_RAS_PHONEBOOK_ENTRY_NAME As Integer = -2129199074
    Public Const PR_EMS_AB_RAS_REMOTE_SRVR_NAME As Integer = -2129133538
    Public Const PR_EMS_AB_REFERRAL_LIST As Integer = -2120019938
    Public Const PR_EMS_AB_REGISTERED_ADDRESS As Integer = -2129063678
    Public Const PR_EMS_AB_REMOTE_BRIDGE_HEAD As Integer = -2129002466
    Public Const PR_EMS_AB_REMOTE_BRIDGE_HEAD_ADDRESS As Integer = -2128936930
    Public Const PR_EMS_AB_REMOTE_OUT_BH_SERVER As Integer = -2128871394
    Public Const PR_EMS_AB_REMOTE_OUT_BH_SERVER_O As Integer = -2128871411
    Public Const PR_EMS_AB_REMOTE_SITE As Integer = -2128805858
    Public Const PR_EMS_AB_REMOTE_SITE_O As Integer = -2128805875
    Public Const PR_EMS_AB_REPLICATED_OBJECT_VERSION As Integer = -1939734525
    Public Const PR_EMS_AB_REPLICATION_MAIL_MSG_SIZE As Integer = -2123890685
    Public Const PR_EMS_AB_REPLICATION_SENSITIVITY As Integer = -2128740349
    Public Const PR_EMS_AB_REPLICATION_STAGGER As Integer = -2128674813
    Public Const PR_EMS_AB_REPORT_TO_ORIGINATOR As Integer = -2128609269
    Public Const PR_EMS_AB_REPORT_TO_OWNER As Integer = -2128543733
    Public Const PR_EMS_AB_REPORTS As Integer = -2146566131
    ''' <summary>
    ''' PR_EMS_AB_REPORTS_T holds the same number as PR_EMS_AB_REPORTS (-2146566131). Code that
    ''' compares tags cannot tell these two apart.
    ''' </summary>
    Public Const PR_EMS_AB_REPORTS_T As Integer = -2146566131
    Public Const PR_EMS_AB_REQ_SEQ As Integer = -2128478205
    Public Const PR_EMS_AB_REQUIRE_SSL As Integer = -1943732213
    Public Const PR_EMS_AB_RESPONSIBLE_LOCAL_DXA As Integer = -2128412642
    Public Const PR_EMS_AB_RESPONSIBLE_LOCAL_DXA_O As Integer = -2128412659
    Public Const PR_EMS_AB_RETURN_EXACT_MSG_SIZE As Integer = -1940783093
    Public Const PR_EMS_AB_RID_SERVER As Integer = -2128347106
    Public Const PR_EMS_AB_RID_SERVER_O As Integer = -2128347123
    Public Const PR_EMS_AB_ROLE_OCCUPANT As Integer = -2128277474
    Public Const PR_EMS_AB_ROLE_OCCUPANT_O As Integer = -2128281587
    Public Const PR_EMS_AB_ROOT_NEWSGROUPS_FOLDER_ID As Integer = -2119040766
    Public Const PR_EMS_AB_ROUTING_LIST As Integer = -2128211938
    Public Const PR_EMS_AB_RTS_CHECKPOINT_SIZE As Integer = -2128150525
    Public Const PR_EMS_AB_RTS_RECOVERY_TIMEOUT As Integer = -2128084989
    Public Const PR_EMS_AB_RTS_WINDOW_SIZE As Integer = -2128019453
    Public Const PR_EMS_AB_RUNS_ON As Integer = -2127949794
    Public Const PR_EMS_AB_RUNS_ON_O As Integer = -2127953907
    Public Const PR_EMS_AB_S_SELECTOR As Integer = -2127888126
    Public Const PR_EMS_AB_S_SELECTOR_INBOUND As Integer = -2127822590
    Public Const PR_EMS_AB_SCHEMA_FLAGS As Integer = -2123169789
    Public Const PR_EMS_AB_SCHEMA_VERSION As Integer = -2122575869
    Public Const PR_EMS_AB_SEARCH_FLAGS As Integer = -2127757309
    Public Const PR_EMS_AB_SEARCH_GUIDE As Integer = -2127687422
    Public Const PR_EMS_AB_SECURITY_POLICY As Integer = -1941499646
    ''' <summary>
    ''' PR_EMS_AB_SECURITY_PROTOCOL = -2143874814 = &amp;H80371102, a multi-valued binary that fails
    ''' the PT_MV_FLAG comparison.
    ''' </summary>
    Public Const PR_EMS_AB_SECURITY_PROTOCOL As Integer = -2143874814
    Public Const PR_EMS_AB_SEE_ALSO As Integer = -2127622114
    Public Const PR_EMS_AB_SEE_ALSO_O As Integer = -2127626227
    Public Const PR_EMS_AB_SEND_EMAIL_MESSAGE As Integer = -1942945781
    Public Const PR_EMS_AB_SEND_TNEF As Integer = -2121203701
    Public Const PR_EMS_AB_SERIAL_NUMBER As Integer = -2127556578
    ''' <summary>
    ''' PR_EMS_AB_SERVER = -131042 = &amp;HFFFE001E, an 8-bit string at id &amp;HFFFE.
    ''' </summary>
    Public Const PR_EMS_AB_SERVER As Integer = -131042
    Public Const PR_EMS_AB_SERVICE_ACTION_FIRST As Integer = -2127495165
    Public Const PR_EMS_AB_SERVICE_ACTION_OTHER As Integer = -2127429629
    Public Const PR_EMS_AB_SERVICE_ACTION_SECOND As Integer = -2127364093
    Public Const PR_EMS_AB_SERVICE_RESTART_DELAY As Integer = -2127298557
    Public Const PR_EMS_AB_SERVICE_RESTART_MESSAGE As Integer = -2127232994
    Public Const PR_EMS_AB_SESSION_DISCONNECT_TIMER As Integer = -2127167485
    Public Const PR_EMS_AB_SITE_AFFINITY As Integer = -2127097826
    Public Const PR_EMS_AB_SITE_FOLDER_GUID As Integer = -2124021502
    Public Const PR_EMS_AB_SITE_FOLDER_SERVER As Integer = -2123956194
    Public Const PR_EMS_AB_SITE_FOLDER_SERVER_O As Integer = -2123956211
    Public Const PR_EMS_AB_SITE_PROXY_SPACE As Integer = -2127032290
    Public Const PR_EMS_AB_SMIME_ALG_LIST_NA As Integer = -1942810594
    Public Const PR_EMS_AB_SMIME_ALG_LIST_OTHER As Integer = -1942745058
    Public Const PR_EMS_AB_SMIME_ALG_SELECTED_NA As Integer = -1942683618
    Public Const PR_EMS_AB_SMIME_ALG_SELECTED_OTHER As Integer = -1942618082
    Public Const PR_EMS_AB_SPACE_LAST_COMPUTED As Integer = -2126970816
    Public Const PR_EMS_AB_STREET_ADDRESS As Integer = -2126905314
    Public Const PR_EMS_AB_SUB_REFS As Integer = -2126835682
    Public Const PR_EMS_AB_SUB_REFS_O As Integer = -2126839795
    Public Const PR_EMS_AB_SUB_SITE As Integer = -2122645474
    Public Const PR_EMS_AB_SUBMISSION_CONT_LENGTH As Integer = -2126774269
    Public Const PR_EMS_AB_SUPPORT_SMIME_SIGNATURES As Integer = -1941438453
    Public Const PR_EMS_AB_SUPPORTED_ALGORITHMS As Integer = -1940586238
    Public Const PR_EMS_AB_SUPPORTED_APPLICATION_CONTEXT As Integer = -2126704382
    Public Const PR_EMS_AB_SUPPORTING_STACK As Integer = -2126639074
    Public Const PR_EMS_AB_SUPPORTING_STACK_BL As Integer = -2126573538
    Public Const PR_EMS_AB_SUPPORTING_STACK_BL_O As Integer = -2126577651
    Public Const PR_EMS_AB_SUPPORTING_STACK_O As Integer = -2126643187
    Public Const PR_EMS_AB_T_SELECTOR As Integer = -2126511870
    Public Const PR_EMS_AB_T_SELECTOR_INBOUND As Integer = -2126446334
    Public Const PR_EMS_AB_TAGGED_X509_CERT As Integer = -1939205886
    Public Const PR_EMS_AB_TARGET_ADDRESS As Integer = -2146369506
    Public Const PR_EMS_AB_TARGET_MTAS As Integer = -2126376930
    Public Const PR_EMS_AB_TELEPHONE_NUMBER As Integer = -2146299874
    Public Const PR_EMS_AB_TELEPHONE_PERSONAL_PAGER As Integer = -1939341282
    Public Const PR_EMS_AB_TELETEX_TERMINAL_IDENTIFIER As Integer = -2126311166
    Public Const PR_EMS_AB_TEMP_ASSOC_THRESHOLD As Integer = -2126249981
    Public Const PR_EMS_AB_TOMBSTONE_LIFETIME As Integer = -2126184445
    Public Const PR_EMS_AB_TRACKING_LOG_PATH_NAME As Integer = -2126118882
    Public Const PR_EMS_AB_TRANS_RETRY_MINS As Integer = -2126053373
    Public Const PR_EMS_AB_TRANS_TIMEOUT_MINS As Integer = -2125987837
    Public Const PR_EMS_AB_TRANSFER_RETRY_INTERVAL As Integer = -2125922301
    Public Const PR_EMS_AB_TRANSFER_TIMEOUT_NON_URGENT As Integer = -2125856765
    Public Const PR_EMS_AB_TRANSFER_TIMEOUT_NORMAL As Integer = -2125791229
    Public Const PR_EMS_AB_TRANSFER_TIMEOUT_URGENT As Integer = -2125725693
    Public Const PR_EMS_AB_TRANSLATION_TABLE_USED As Integer = -2125660157
    Public Const PR_EMS_AB_TRANSPORT_EXPEDITED_DATA As Integer = -2125594613
    Public Const PR_EMS_AB_TRUST_LEVEL As Integer = -2125529085
    Public Const PR_EMS_AB_TURN_REQUEST_THRESHOLD As Integer = -2125463549
    Public Const PR_EMS_AB_TWO_WAY_ALTERNATE_FACILITY As Integer = -2125398005
    Public Const PR_EMS_AB_TYPE As Integer = -1942487010
    Public Const PR_EMS_AB_UNAUTH_ORIG_BL As Integer = -2125328354
    Public Const PR_EMS_AB_UNAUTH_ORIG_BL_O As Integer = -2125332467
    Public Const PR_EMS_AB_USE_SERVER_VALUES As Integer = -2122448885
    Public Const PR_EMS_AB_USE_SITE_VALUES As Integer = -2122121205
    Public Const PR_EMS_AB_USENET_SITE_NAME As Integer = -2121727970
    Public Const PR_EMS_AB_USER_PASSWORD As Integer = -2125262590
    Public Const PR_EMS_AB_USN_CHANGED As Integer = -2144796669
    Public Const PR_EMS_AB_USN_CREATED As Integer = -2125201405
    Public Const PR_EMS_AB_USN_DSA_LAST_OBJ_REMOVED As Integer = -2125135869
    Public Const PR_EMS_AB_USN_INTERSITE As Integer = -2122711037
    Public Const PR_EMS_AB_USN_LAST_OBJ_REM As Integer = -2125070333
    Public Const PR_EMS_AB_USN_SOURCE As Integer = -2125004797
    Public Const PR_EMS_AB_VIEW_CONTAINER_1 As Integer = -2118189026
    Public Const PR_EMS_AB_VIEW_CONTAINER_2 As Integer = -2118123490
    Public Const PR_EMS_AB_VIEW_CONTAINER_3 As Integer = -2118057954
    Public Const PR_EMS_AB_VIEW_DEFINITION As Integer = -1944383230
    Public Const PR_EMS_AB_VIEW_FLAGS As Integer = -1944584189
    Public Const PR_EMS_AB_VIEW_SITE As Integer = -2118254562
    Public Const PR_EMS_AB_VOICE_MAIL_FLAGS As Integer = -1941958398
    Public Const PR_EMS_AB_VOICE_MAIL_GREETINGS As Integer = -1942024162
    Public Const PR_EMS_AB_VOICE_MAIL_PASSWORD As Integer = -1942159330
    Public Const PR_EMS_AB_VOICE_MAIL_RECORDED_NAME As Integer = -1942093566
    Public Const PR_EMS_AB_VOICE_MAIL_RECORDING_LENGTH As Integer = -1941762045
    Public Const PR_EMS_AB_VOICE_MAIL_SPEED As Integer = -1941831677
    Public Const PR_EMS_AB_VOICE_MAIL_SYSTEM_GUID As Integer = -1942290174
    Public Const PR_EMS_AB_VOICE_MAIL_USER_ID As Integer = -1942224866
    Public Const PR_EMS_AB_VOICE_MAIL_VOLUME As Integer = -1941897213
    Public Const PR_EMS_AB_WWW_HOME_PAGE As Integer = -2123038690
    Public Const PR_EMS_AB_X121_ADDRESS As Integer = -2124935138
    Public Const PR_EMS_AB_X25_CALL_USER_DATA_INCOMING As Integer = -2124873470
    Public Const PR_EMS_AB_X25_CALL_USER_DATA_OUTGOING As Integer = -2124807934
    Public Const PR_EMS_AB_X25_FACILITIES_DATA_INCOMING As Integer = -2124742398
    Public Const PR_EMS_AB_X25_FACILITIES_DATA_OUTGOING As Integer = -2124676862
    Public Const PR_EMS_AB_X25_LEASED_LINE_PORT As Integer = -2124611326
    Public Const PR_EMS_AB_X25_LEASED_OR_SWITCHED As Integer = -2124546037
    Public Const PR_EMS_AB_X25_REMOTE_MTA_PHONE As Integer = -2124480482
    Public Const PR_EMS_AB_X400_ATTACHMENT_TYPE As Integer = -2124414718
    Public Const PR_EMS_AB_X400_SELECTOR_SYNTAX As Integer = -2124349437
    Public Const PR_EMS_AB_X500_ACCESS_CONTROL_LIST As Integer = -2124283646
    Public Const PR_EMS_AB_X500_NC As Integer = -2120089570
    Public Const PR_EMS_AB_X500_RDN As Integer = -2120155106
    Public Const PR_EMS_AB_XMIT_TIMEOUT_NON_URGENT As Integer = -2124218365
    Public Const PR_EMS_AB_XMIT_TIMEOUT_NORMAL As Integer = -2124152829
    Public Const PR_EMS_AB_XMIT_TIMEOUT_URGENT As Integer = -2124087293
    ''' <summary>
    ''' PR_EVENTS_ROOT_FOLDER_ENTRYID = 1720320258 = &amp;H668A0102, binary.
    ''' PR_NNTP_ARTICLE_FOLDER_ENTRYID holds the same number.
    ''' </summary>
    Public Const PR_EVENTS_ROOT_FOLDER_ENTRYID As Integer = 1720320258
    Public Const PR_EXCESS_STORAGE_USED As Integer = 1073086467
    Public Const PR_EXPIRY_NUMBER As Integer = 1072496643
    Public Const PR_EXPIRY_UNITS As Integer = 1072562179
    Public Const PR_EXTENDED_ACL_DATA As Integer = 1073611010
    Public Const PR_FAST_TRANSFER As Integer = 1714356237
    Public Const PR_FAVORITES_DEFAULT_NAME As Integer = 1714749470
    Public Const PR_FOLDER_CHILD_COUNT As Integer = 1714946051
    Public Const PR_FOLDER_DESIGN_FLAGS As Integer = 1071775747
    Public Const PR_FOLDER_FLAGS As Integer = 1722286083
    Public Const PR_FOLDER_PATHNAME As Integer = 1723138078
    Public Const PR_FOREIGN_ID As Integer = 1718026498
    Public Const PR_FOREIGN_REPORT_ID As Integer = 1718092034
    Public Const PR_FOREIGN_SUBJECT_ID As Integer = 1718157570
    Public Const PR_FREE_BUSY_FOR_LOCAL_SITE_ENTRYID As Integer = 1713701122
    Public Const PR_GW_ADMIN_OPERATIONS As Integer = 1717043203
    Public Const PR_GW_MTSIN_ENTRYID As Integer = 1713897730
    Public Const PR_GW_MTSOUT_ENTRYID As Integer = 1713963266
    Public Const PR_HAS_DAMS As Integer = 1072300043
    Public Const PR_HAS_MODERATOR_RULES As Integer = 1715404811
    Public Const PR_HAS_NAMED_PROPERTIES As Integer = 1716125707
    Public Const PR_HAS_RULES As Integer = 1715077131
    Public Const PR_HIERARCHY_CHANGE_NUM As Integer = 1715339267
    Public Const PR_HIERARCHY_SERVER As Integer = 1713569822
    Public Const PR_HIERARCHY_SYNCHRONIZER As Integer = 1714159629
    ''' <summary>
    ''' PR_IMAP_INTERNAL_DATE = 1710555200 = &amp;H65F50040, a SYSTIME with id &amp;H65F5. It is
    ''' just below the &amp;H66xx block, which starts at 1711276032.
    ''' </summary>
    Public Const PR_IMAP_INTERNAL_DATE As Integer = 1710555200
    Public Const PR_IN_CONFLICT As Integer = 1718353931
    ''' <summary>
    ''' PR_IN_TRANSIT and PR_DISABLE_WINSOCK share id &amp;H6618: this one is Boolean (&amp;H0B) and
    ''' that one is PT_LONG (&amp;H03), 8 apart.
    ''' </summary>
    Public Const PR_IN_TRANSIT As Integer = 1712848907
    Public Const PR_INBOUND_NEWSFEED_DN As Integer = 1720516638
    Public Const PR_INTERNAL_TRACE_INFO As Integer = 1718223106
    Public Const PR_INTERNET_CHARSET As Integer = 1721368606
    ''' <summary>
    ''' PR_INTERNET_CPID = 1071513603 = &amp;H3FDE0003, a PT_LONG in the &amp;H3FDx range shared
    ''' with PR_ACL_TABLE and PR_RULES_TABLE.
    ''' </summary>
    Public Const PR_INTERNET_CPID As Integer = 1071513603
    Public Const PR_INTERNET_NEWSGROUP_NAME As Integer = 1722220574
    Public Const PR_IPM_DAF_ENTRYID As Integer = 1713307906
    Public Const PR_IPM_FAVORITES_ENTRYID As Integer = 1714422018
    Public Const PR_IPM_PUBLIC_FOLDERS_ENTRYID As Integer = 1714487554
    Public Const PR_IS_NEWSGROUP As Integer = 1721171979
    Public Const PR_IS_NEWSGROUP_ANCHOR As Integer = 1721106443
    ''' <summary>
    ''' PR_LAST_ACCESS_TIME = 1722351680 = &amp;H66A90040, a SYSTIME.
    ''' </summary>
    Public Const PR_LAST_ACCESS_TIME As Integer = 1722351680
    Public Const PR_LAST_FULL_BACKUP As Integer = 1719992384
    Public Const PR_LAST_LOGOFF_TIME As Integer = 1721958464
    Public Const PR_LAST_LOGON_TIME As Integer = 1721892928
    Public Const PR_LAST_MODIFIER_ENTRYID As Integer = 1073414402
    ''' <summary>
    ''' PR_LAST_MODIFIER_NAME = 1073348638 = &amp;H3FFA001E, which "Modified By" and "ModifiedBy"
    ''' return. PR_LAST_MODIFIER_ENTRYID just above is &amp;H3FFB0102. The four creator and modifier
    ''' tags take ids &amp;H3FF8 to &amp;H3FFB in the order name, entry id, name, entry id.
    ''' </summary>
    Public Const PR_LAST_MODIFIER_NAME As Integer = 1073348638
    Public Const PR_LOCALE_ID As Integer = 1721827331
    Public Const PR_LONGTERM_ENTRYID_FROM_TABLE As Integer = 1718616322
    Public Const PR_MAILBOX_OWNER_ENTRYID As Integer = 1713045762
    Public Const PR_MAILBOX_OWNER_NAME As Integer = 1713111070
    ''' <summary>
    ''' This is the same number as CdoPR_ENTRYID (268370178 = &amp;H0FFF0102, PT_BINARY).
    ''' </summary>
    Public Const PR_MEMBER_ENTRYID As Integer = 268370178
    ''' <summary>
    ''' PR_MEMBER_ID = 1718681620 = &amp;H66710014, with the 64-bit type &amp;H14. PR_MEMBER_NAME
    ''' (&amp;H6672001E) and PR_MEMBER_RIGHTS (&amp;H66730003) take the next two ids.
    ''' </summary>
    Public Const PR_MEMBER_ID As Integer = 1718681620
    Public Const PR_MEMBER_NAME As Integer = 1718747166
    Public Const PR_MEMBER_RIGHTS As Integer = 1718812675
    Public Const PR_MESSAGE_CODEPAGE As Integer = 1073545219
    Public Const PR_MESSAGE_LOCALE_ID As Integer = 1072758787
    Public Const PR_MESSAGE_PROCESSED As Integer = 1709703179
    Public Const PR_MESSAGE_SITE_NAME As Integer = 1709637662
    ''' <summary>
    ''' This shares id &amp;H0E08 with CdoPR_MESSAGE_SIZE. Only the type word differs (&amp;H14
    ''' here, &amp;H03 there).
    ''' </summary>
    Public Const PR_MESSAGE_SIZE_EXTENDED As Integer = 235405332
    Public Const PR_MOVE_TO_FOLDER_ENTRYID As Integer = 1072955650
    Public Const PR_MOVE_TO_STORE_ENTRYID As Integer = 1072890114
    Public Const PR_MSG_BODY_ID As Integer = 1071448067
    ''' <summary>
    ''' PR_MTS_ID and PR_MTS_REPORT_ID both equal CdoPR_MESSAGE_SUBMISSION_ID (4653314 =
    ''' &amp;H00470102).
    ''' </summary>
    Public Const PR_MTS_ID As Integer = 4653314
    Public Const PR_MTS_REPORT_ID As Integer = 4653314
    Public Const PR_MTS_SUBJECT_ID As Integer = 1717764354
    Public Const PR_NEW_SUBS_GET_AUTO_ADD As Integer = 1709572107
    Public Const PR_NEWSFEED_INFO As Integer = 1722155266
    Public Const PR_NEWSGROUP_COMPONENT As Integer = 1722089502
    Public Const PR_NEWSGROUP_ROOT_FOLDER_ENTRYID As Integer = 1720451330
    ''' <summary>
    ''' This is the same number as PR_EVENTS_ROOT_FOLDER_ENTRYID (1720320258).
    ''' </summary>
    Public Const PR_NNTP_ARTICLE_FOLDER_ENTRYID As Integer = 1720320258
    Public Const PR_NNTP_CONTROL_FOLDER_ENTRYID As Integer = 1720385794
    Public Const PR_NON_IPM_SUBTREE_ENTRYID As Integer = 1713373442
    Public Const PR_NORMAL_MESSAGE_SIZE As Integer = 1723006979
    ''' <summary>
    ''' PR_NORMAL_MESSAGE_SIZE_EXTENDED = 1723006996 = &amp;H66B30014. It is 17 above
    ''' PR_NORMAL_MESSAGE_SIZE (&amp;H66B30003), the same PT_LONG-to-&amp;H14 step as the other
    ''' _EXTENDED pairs.
    ''' </summary>
    Public Const PR_NORMAL_MESSAGE_SIZE_EXTENDED As Integer = 1723006996
    Public Const PR_NORMAL_MSG_W_ATTACH_COUNT As Integer = 1722613763
    Public Const PR_NT_USER_NAME As Integer = 1721761822
    ''' <summary>
    ''' This shares id &amp;H6623 with PR_HIERARCHY_SERVER. Here the type is PT_BINARY (&amp;H102);
    ''' there it is PT_STRING8 (&amp;H1E).
    ''' </summary>
    Public Const PR_OFFLINE_ADDRBOOK_ENTRYID As Integer = 1713570050
    Public Const PR_OFFLINE_FLAGS As Integer = 1715273731
    Public Const PR_OFFLINE_MESSAGE_ENTRYID As Integer = 1713832194
    Public Const PR_OLDEST_DELETED_ON As Integer = 1715601472
    Public Const PR_OOF_STATE As Integer = 1713176587
    Public Const PR_ORIGINATOR_ADDR As Integer = 1717305374
    Public Const PR_ORIGINATOR_ADDRTYPE As Integer = 1717370910
    Public Const PR_ORIGINATOR_ENTRYID As Integer = 1717436674
    Public Const PR_ORIGINATOR_NAME As Integer = 1717239838
    ''' <summary>
    ''' PR_OST_ENCRYPTION = 1728184323 = &amp;H67020003, a PT_LONG in the &amp;H67xx block.
    ''' </summary>
    Public Const PR_OST_ENCRYPTION As Integer = 1728184323
    Public Const PR_OUTBOUND_NEWSFEED_DN As Integer = 1720582174
    Public Const PR_OVERALL_AGE_LIMIT As Integer = 1721303043
    Public Const PR_OVERALL_MSG_AGE_LIMIT As Integer = 1720909827
    ''' <summary>
    ''' PR_OWA_URL = 284229662 = &amp;H10F1001E, an 8-bit string in the &amp;H10xx block.
    ''' </summary>
    Public Const PR_OWA_URL As Integer = 284229662
    Public Const PR_OWNER_COUNT As Integer = 1723203587
    Public Const PR_P1_CONTENT As Integer = 285212930
    Public Const PR_P1_CONTENT_TYPE As Integer = 285278466
    Public Const PR_PARENT_SOURCE_KEY As Integer = 1709244674
    Public Const PR_PREDECESSOR_CHANGE_LIST As Integer = 1709375746
    Public Const PR_PREVENT_MSG_CREATE As Integer = 1710489611
    Public Const PR_PREVIEW As Integer = 1071185950
    Public Const PR_PREVIEW_UNREAD As Integer = 1071120414
    Public Const PR_PROFILE_AB_FILES_PATH As Integer = 1712193566
    Public Const PR_PROFILE_ADDR_INFO As Integer = 1720123650
    Public Const PR_PROFILE_ALLPUB_COMMENT As Integer = 1712783390
    Public Const PR_PROFILE_ALLPUB_DISPLAY_NAME As Integer = 1712717854
    Public Const PR_PROFILE_AUTH_PACKAGE As Integer = 1712914435
    Public Const PR_PROFILE_BINDING_ORDER As Integer = 1711865886
    Public Const PR_PROFILE_CONFIG_FLAGS As Integer = 1711341571
    Public Const PR_PROFILE_CONNECT_FLAGS As Integer = 1711538179
    Public Const PR_PROFILE_FAVFLD_COMMENT As Integer = 1712652318
    Public Const PR_PROFILE_FAVFLD_DISPLAY_NAME As Integer = 1712259102
    Public Const PR_PROFILE_HOME_SERVER As Integer = 1711407134
    Public Const PR_PROFILE_HOME_SERVER_ADDRS As Integer = 1712525342
    Public Const PR_PROFILE_HOME_SERVER_DN As Integer = 1712455710
    Public Const PR_PROFILE_MAILBOX As Integer = 1711996958
    Public Const PR_PROFILE_MAX_RESTRICT As Integer = 1712128003
    Public Const PR_PROFILE_MOAB As Integer = 1719336990
    Public Const PR_PROFILE_MOAB_GUID As Integer = 1719402526
    Public Const PR_PROFILE_MOAB_SEQ As Integer = 1719468035
    Public Const PR_PROFILE_OFFLINE_INFO As Integer = 1712390402
    Public Const PR_PROFILE_OFFLINE_STORE_PATH As Integer = 1712324638
    ''' <summary>
    ''' This shares id &amp;H6609 with PR_PROFILE_BINDING_ORDER. Here the type is PT_LONG and there
    ''' PT_STRING8, so the two differ by 27.
    ''' </summary>
    Public Const PR_PROFILE_OPEN_FLAGS As Integer = 1711865859
    Public Const PR_PROFILE_OPTIONS_DATA As Integer = 1720254722
    ''' <summary>
    ''' PR_PROFILE_SECURE_MAILBOX = 1743782146 = &amp;H67F00102. Every other PR_PROFILE_* tag lies
    ''' between 1711276035 and 1720254722, inside the &amp;H66xx block, so this one is the outlier
    ''' by id.
    ''' </summary>
    Public Const PR_PROFILE_SECURE_MAILBOX As Integer = 1743782146
    Public Const PR_PROFILE_SERVER As Integer = 1712062494
    Public Const PR_PROFILE_SERVER_DN As Integer = 1712586782
    Public Const PR_PROFILE_TRANSPORT_FLAGS As Integer = 1711603715
    Public Const PR_PROFILE_TYPE As Integer = 1711931395
    Public Const PR_PROFILE_UI_STATE As Integer = 1711669251
    Public Const PR_PROFILE_UNRESOLVED_NAME As Integer = 1711734814
    Public Const PR_PROFILE_UNRESOLVED_SERVER As Integer = 1711800350
    Public Const PR_PROFILE_USER As Integer = 1711472670
    Public Const PR_PROFILE_VERSION As Integer = 1711276035
    ''' <summary>
    ''' This is the same number as PR_INTERNAL_TRACE_INFO (1718223106).
    ''' </summary>
    Public Const PR_PROMOTE_PROP_ID_LIST As Integer = 1718223106
    ''' <summary>
    ''' This is the same number as PR_OST_ENCRYPTION (1728184323).
    ''' </summary>
    Public Const PR_PST_ENCRYPTION As Integer = 1728184323
    Public Const PR_PST_PATH As Integer = 1728053278
    Public Const PR_PST_PW_SZ_NEW As Integer = 1728315422
    Public Const PR_PST_PW_SZ_OLD As Integer = 1728249886
    Public Const PR_PST_REMEMBER_PW As Integer = 1728118795
    Public Const PR_PUBLIC_FOLDER_ENTRYID As Integer = 1715208450
    Public Const PR_PUBLISH_IN_ADDRESS_BOOK As Integer = 1072037899
    Public Const PR_RECIPIENT_NUMBER As Integer = 1717698563
    Public Const PR_RECIPIENT_ON_ASSOC_MSG_COUNT As Integer = 1722810371
    Public Const PR_RECIPIENT_ON_NORMAL_MSG_COUNT As Integer = 1722744835
    Public Const PR_REPLICA_LIST As Integer = 1721237762
    Public Const PR_REPLICA_SERVER As Integer = 1715732510
    Public Const PR_REPLICA_VERSION As Integer = 1716191252
    Public Const PR_REPLICATION_ALWAYS_INTERVAL As Integer = 1720975363
    Public Const PR_REPLICATION_MESSAGE_PRIORITY As Integer = 1720844291
    Public Const PR_REPLICATION_MSG_SIZE As Integer = 1721040899
    Public Const PR_REPLICATION_SCHEDULE As Integer = 1720779010
    Public Const PR_REPLICATION_STYLE As Integer = 1720713219
    Public Const PR_REPLY_RECIPIENT_SMTP_PROXIES As Integer = 1073479710
    Public Const PR_REPORT_DESTINATION_ENTRYID As Integer = 1717895426
    Public Const PR_REPORT_DESTINATION_NAME As Integer = 1717829662
    Public Const PR_RESOLVE_METHOD As Integer = 1072103427
    Public Const PR_RESTRICTION_COUNT As Integer = 1722417155
    Public Const PR_RETENTION_AGE_LIMIT As Integer = 1724121091
    Public Const PR_RIGHTS As Integer = 1715011587
    Public Const PR_RULE_ACTION_NUMBER As Integer = 1716518915
    Public Const PR_RULE_ACTION_TYPE As Integer = 1716060163
    ''' <summary>
    ''' PR_RULE_ACTIONS = 1719664894 = &amp;H668000FE, and PR_RULE_CONDITION = 1719206141 =
    ''' &amp;H667900FD. The type words &amp;HFE and &amp;HFD match no PT_ constant in this module,
    ''' so a type check against the PT_ list finds no match for either tag.
    ''' </summary>
    Public Const PR_RULE_ACTIONS As Integer = 1719664894
    Public Const PR_RULE_CONDITION As Integer = 1719206141
    Public Const PR_RULE_ERROR As Integer = 1715994627
    Public Const PR_RULE_FOLDER_ENTRYID As Integer = 1716584706
    ''' <summary>
    ''' PR_RULE_ID = 1718878228 = &amp;H66740014, with the 64-bit type &amp;H14.
    ''' </summary>
    Public Const PR_RULE_ID As Integer = 1718878228
    Public Const PR_RULE_IDS As Integer = 1718944002
    Public Const PR_RULE_LEVEL As Integer = 1719861251
    Public Const PR_RULE_NAME As Integer = 1719795742
    Public Const PR_RULE_PROVIDER As Integer = 1719730206
    Public Const PR_RULE_PROVIDER_DATA As Integer = 1719927042
    Public Const PR_RULE_SEQUENCE As Integer = 1719009283
    Public Const PR_RULE_STATE As Integer = 1719074819
    Public Const PR_RULE_TRIGGER_HISTORY As Integer = 1072824578
    Public Const PR_RULE_USER_FLAGS As Integer = 1719140355
    Public Const PR_RULES_DATA As Integer = 1071710466
    Public Const PR_RULES_TABLE As Integer = 1071710221
    Public Const PR_SCHEDULE_FOLDER_ENTRYID As Integer = 1713242370
    Public Const PR_SECURE_IN_SITE As Integer = 1721630731
    Public Const PR_SECURE_ORIGINATION As Integer = 1071972363
    Public Const PR_SORT_LOCALE_ID As Integer = 1728380931
    Public Const PR_SOURCE_KEY As Integer = 1709179138
    Public Const PR_SPLUS_FREE_BUSY_ENTRYID As Integer = 1713504514
    Public Const PR_STORAGE_LIMIT_INFORMATION As Integer = 1722023939
    Public Const PR_STORAGE_QUOTA_LIMIT As Integer = 1073020931
    Public Const PR_STORE_OFFLINE As Integer = 1714552843
    ''' <summary>
    ''' PR_STORE_SLOWLINK = 2081030155 = &amp;H7C0A000B, a Boolean at id &amp;H7C0A.
    ''' </summary>
    Public Const PR_STORE_SLOWLINK As Integer = 2081030155
    Public Const PR_SUBJECT_TRACE_INFO As Integer = 1717633282
    Public Const PR_SVR_GENERATING_QUOTA_MSG As Integer = 1073152030
    Public Const PR_SYNCHRONIZE_FLAGS As Integer = 1709441027
    Public Const PR_SYS_CONFIG_FOLDER_ENTRYID As Integer = 1714815234
    Public Const PR_TEST_LINE_SPEED As Integer = 1714094338
    Public Const PR_TRACE_INFO As Integer = 1717567746
    Public Const PR_TRANSFER_ENABLED As Integer = 1714028555
    Public Const PR_USER_ENTRYID As Integer = 1712914690
    Public Const PR_USER_NAME As Integer = 1712979998
    Public Const PR_X400_ENVELOPE_TYPE As Integer = 1716715523
    ''' <summary>
    ''' PR_DEF_POST_DISPLAYNAME = 921042974 = &amp;H36E6001E, and PR_DEF_POST_MSGCLASS = 920977438 =
    ''' &amp;H36E5001E. They are adjacent 8-bit string ids in the &amp;H36xx block.
    ''' </summary>
    Public Const PR_DEF_POST_DISPLAYNAME As Integer = 921042974
    Public Const PR_DEF_POST_MSGCLASS As Integer = 920977438
    ''' <summary>
    ''' PR_ICON_INDEX = 276824067 = &amp;H10800003, a PT_LONG in the &amp;H10xx block.
    ''' </summary>
    Public Const PR_ICON_INDEX As Integer = 276824067

    '--CDO properties--
    'Appointment property set properties
    Public Const CdoPropSetID1 As String = "0220060000000000C000000000000046" 'Appointment property set
    ''' <summary>
    ''' This first id belongs to CdoPropSetID1, which is Cdoprop1 in byte order. Appointment ids are
    ''' written as "0x" plus four upper-case hex digits, all at &amp;H8000 or above. A named id only
    ''' has meaning alongside its set: "0x8205" combined with a different set id names a different
    ''' field.
    ''' </summary>
    Public Const CdoAppt_StartDate As String = "0x820D"
    ''' <summary>
    ''' CdoAppt_EndDate "0x820E" is one above CdoAppt_StartDate "0x820D". "Appt_EndDate" joins it
    ''' with set 1 to give "{0220060000000000C000000000000046}0x820E".
    ''' </summary>
    Public Const CdoAppt_EndDate As String = "0x820E"
    ''' <summary>
    ''' "BusyStatus" in GetPropId gives "{0220060000000000C000000000000046}0x8205".
    ''' </summary>
    Public Const CdoAppt_BusyStatus As String = "0x8205"
    Public Const CdoAppt_Location As String = "0x8208"
    ''' <summary>
    ''' CdoAppt_Duration "0x8213" is returned only through "Appt_Duration". The task and log
    ''' durations use different ids in different sets.
    ''' </summary>
    Public Const CdoAppt_Duration As String = "0x8213"
    ''' <summary>
    ''' CdoAppt_RecurrenceState "0x8216" and CdoAppt_AllDayEvent "0x8215", at the end of this group,
    ''' are numeric neighbours despite their places in the list.
    ''' </summary>
    Public Const CdoAppt_RecurrenceState As String = "0x8216"
    Public Const CdoAppt_ResponseStatus As String = "0x8218"
    Public Const CdoAppt_ReplyTime As String = "0x8222"
    ''' <summary>
    ''' CdoAppt_IsRecurring "0x8223" in set 1 and CdoTask_IsRecurring "0x8126" in set 2 are
    ''' unrelated ids. Only the "Appt_" and "Task_" prefixes in GetPropId choose between them.
    ''' </summary>
    Public Const CdoAppt_IsRecurring As String = "0x8223"
    ''' <summary>
    ''' CdoAppt_Organizer "0x822E" is returned for "Organizer", joined with set 1.
    ''' </summary>
    Public Const CdoAppt_Organizer As String = "0x822E"
    Public Const CdoAppt_RecurrenceType As String = "0x8231"
    ''' <summary>
    ''' CdoAppt_RecurrencePattern "0x8232" and CdoAppt_RecurrenceType "0x8231" are adjacent.
    ''' "RecurrencePattern", "RecurrenceType" and "RecurrenceState" all resolve in set 1.
    ''' </summary>
    Public Const CdoAppt_RecurrencePattern As String = "0x8232"
    Public Const CdoAppt_AllDayEvent As String = "0x8215"

    'Task property set properties
    Public Const CdoPropSetID2 As String = "0320060000000000C000000000000046" 'Task property set
    ''' <summary>
    ''' This first id belongs to CdoPropSetID2, which is Cdoprop2 in byte order (00062003 becomes 03
    ''' 20 06 00). Task ids run from 0x8101 to 0x8126. Each one is only meaningful once GetPropId
    ''' has prefixed it with the set in braces.
    ''' </summary>
    Public Const CdoTask_StartDate As String = "0x8104"
    ''' <summary>
    ''' CdoTask_DueDate "0x8105" is one above CdoTask_StartDate "0x8104". "DueDate" gives
    ''' "{0320060000000000C000000000000046}0x8105".
    ''' </summary>
    Public Const CdoTask_DueDate As String = "0x8105"
    ''' <summary>
    ''' CdoTask_PercentComplete "0x8102" is returned for "PercentComplete", joined with set 2.
    ''' </summary>
    Public Const CdoTask_PercentComplete As String = "0x8102"
    Public Const CdoTask_DateCompleted As String = "0x810F"
    Public Const CdoTask_Duration As String = "0x8106"
    Public Const CdoTask_TeamTask As String = "0x8103"
    ''' <summary>
    ''' CdoTask_Complete "0x811C" is returned for "Complete", joined with set 2.
    ''' </summary>
    Public Const CdoTask_Complete As String = "0x811C"
    ''' <summary>
    ''' CdoTask_TotalWork "0x8111" and CdoTask_ActualWork "0x8110" are adjacent ids in set 2.
    ''' </summary>
    Public Const CdoTask_TotalWork As String = "0x8111"
    Public Const CdoTask_ActualWork As String = "0x8110"
    ''' <summary>
    ''' CdoTask_Owner "0x811F" is reached through "Task_Owner" only. Plain "Owner" returns
    ''' PR_CREATOR_NAME.
    ''' </summary>
    Public Const CdoTask_Owner As String = "0x811F"
    ''' <summary>
    ''' CdoTask_Status "0x8101" is the lowest id in the task list. "Status" in GetPropId resolves to
    ''' it in set 2, not to the fixed CdoPR_STATUS tag.
    ''' </summary>
    Public Const CdoTask_Status As String = "0x8101"
    Public Const CdoTask_IsRecurring As String = "0x8126"

    ''' <summary>
    ''' This holds the same string as CdoPR_FLAG_DUE_BY below. Inside GetPropId the two are told
    ''' apart only by the set id they are joined to: set 2 for "ReminderTime" and set 4 for
    ''' "FlagDueBy".
    ''' </summary>
    Public Const CdoPR_ReminderTime As String = "0x8502"   'MAPI prop. Can apply to task and calendar.
    ''' <summary>
    ''' GetPropId returns this string alone for "Role", with no set prefix. It is therefore a String
    ''' that starts with "0x" and not with "{".
    ''' </summary>
    Public Const CdoPR_Role As String = "0x8127"           'Task property

    'Contact property set properties
    Public Const CdoPropSetID3 As String = "0420060000000000C000000000000046" 'Contact property set
    ''' <summary>
    ''' This first id belongs to CdoPropSetID3, which is Cdoprop3 in byte order (00062004 becomes 04
    ''' 20 06 00). As an example, "BusinessAddressCity" resolves to
    ''' "{0420060000000000C000000000000046}0x8046".
    ''' </summary>
    Public Const CdoContact_BusinessAddressCity As String = "0x8046"
    Public Const CdoContact_BusinessAddressStreet As String = "0x8045"
    Public Const CdoContact_BusinessAddressState As String = "0x8047"
    Public Const CdoContact_BusinessAddressPostalCode As String = "0x8048"
    ''' <summary>
    ''' CdoContact_FileUnder "0x8005" is returned for the "FileAs" label. The label and the constant
    ''' name differ.
    ''' </summary>
    Public Const CdoContact_FileUnder As String = "0x8005"
    ''' <summary>
    ''' CdoContact_UserField1 to UserField4 are the consecutive ids 0x804F to 0x8052. "User1" to
    ''' "User4" map to them one to one, all in set 3.
    ''' </summary>
    Public Const CdoContact_UserField1 As String = "0x804F"
    Public Const CdoContact_UserField2 As String = "0x8050"
    Public Const CdoContact_UserField3 As String = "0x8051"
    Public Const CdoContact_UserField4 As String = "0x8052"
    ''' <summary>
    ''' CdoContact_HomeAddress "0x801A", BusinessAddress "0x801B" and OtherAddress "0x801C" are
    ''' consecutive. The labels "HomeAddress", "BusinessAddress" and "OtherAddress" return these as
    ''' named strings. Their city, state and similar parts are a mix: home and other use fixed tags,
    ''' business uses named strings.
    ''' </summary>
    Public Const CdoContact_HomeAddress As String = "0x801A"
    Public Const CdoContact_BusinessAddress As String = "0x801B"
    Public Const CdoContact_OtherAddress As String = "0x801C"
    ''' <summary>
    ''' The business address parts run from Street 0x8045 through City 0x8046, State 0x8047,
    ''' PostalCode 0x8048 and Country 0x8049 to PostOfficeBox 0x804A. All are joined with set 3.
    ''' </summary>
    Public Const CdoContact_BusinessAddressCountry As String = "0x8049"
    Public Const CdoContact_BusinessAddressPostOfficeBox As String = "0x804A"
    Public Const CdoContact_WebPage As String = "0x802B"
    ''' <summary>
    ''' CdoContact_SelectedAddress "0x8022" is returned for the "SelectedMailingAddress" label.
    ''' </summary>
    Public Const CdoContact_SelectedAddress As String = "0x8022"
    ''' <summary>
    ''' CdoContact_InternetFreeBusyAddress "0x80D8" is returned for "InternetFreeBusyAddress",
    ''' joined with set 3.
    ''' </summary>
    Public Const CdoContact_InternetFreeBusyAddress As String = "0x80D8"
    ''' <summary>
    ''' Each e-mail slot uses four ids in the order type, address, display name, entry id. Slot 1 is
    ''' 0x8082 to 0x8085, slot 2 is 0x8092 to 0x8095 and slot 3 is 0x80A2 to 0x80A5, so slot n
    ''' starts at 0x8082 + (n - 1) * 0x10. For example, Email3Address = 0x8083 + 0x20 = 0x80A3.
    ''' </summary>
    Public Const CdoContact_EmailEmailAddress As String = "0x8083"
    Public Const CdoContact_EmailAddrType As String = "0x8082"
    Public Const CdoContact_Email2EmailAddress As String = "0x8093"
    Public Const CdoContact_Email2AddrType As String = "0x8092"
    Public Const CdoContact_Email3EmailAddress As String = "0x80A3"
    Public Const CdoContact_Email3AddrType As String = "0x80A2"
    ''' <summary>
    ''' CdoContact_CompanyAndFullName "0x8018" and CdoContact_FullNameAndCompany "0x8019" are
    ''' adjacent. CdoContact_LastNameAndFirstName is "0x8017".
    ''' </summary>
    Public Const CdoContact_CompanyAndFullName As String = "0x8018"
    ''' <summary>
    ''' The CompanyLastFirst* and LastFirst* ids fill 0x8030 to 0x8036. Each is returned for the
    ''' GetPropId label with the same suffix, joined with set 3.
    ''' </summary>
    Public Const CdoContact_CompanyLastFirstNoSpace As String = "0x8032"
    Public Const CdoContact_CompanyLastFirstSpaceOnly As String = "0x8033"
    Public Const CdoContact_FullNameAndCompany As String = "0x8019"
    Public Const CdoContact_LastFirstAndSuffix As String = "0x8036"
    Public Const CdoContact_LastFirstNoSpace As String = "0x8030"
    Public Const CdoContact_LastFirstNoSpaceCompany As String = "0x8034"
    Public Const CdoContact_LastFirstSpaceOnly As String = "0x8031"
    Public Const CdoContact_LastFirstSpaceOnlyCompany As String = "0x8035"
    Public Const CdoContact_LastNameAndFirstName As String = "0x8017"
    Public Const CdoContact_EmailOriginalDisplayName As String = "0x8084"
    Public Const CdoContact_EmailOriginalEntryID As String = "0x8085"
    Public Const CdoContact_Email2OriginalDisplayName As String = "0x8094"
    ''' <summary>
    ''' CdoContact_Email2OriginalEntryID "0x8095" has the same four hex digits as
    ''' CdoPR_BUSINESS_ADDRESS_COUNTRY's id &amp;H8095. The fixed tag stands alone, while this
    ''' string only has meaning joined with set 3.
    ''' </summary>
    Public Const CdoContact_Email2OriginalEntryID As String = "0x8095"
    Public Const CdoContact_Email3OriginalDisplayName As String = "0x80A4"
    Public Const CdoContact_Email3OriginalEntryID As String = "0x80A5"
    ''' <summary>
    ''' The three Yomi ids are 0x802C (first), 0x802D (last) and 0x802E (company), each returned for
    ''' its matching label in set 3.
    ''' </summary>
    Public Const CdoContact_YomiCompanyName As String = "0x802E"
    Public Const CdoContact_YomiFirstName As String = "0x802C"
    Public Const CdoContact_YomiLastName As String = "0x802D"

    'Journal property set properties
    Public Const CdoPropSetID4 As String = "0820060000000000C000000000000046" 'Journal/Common property set
    ''' <summary>
    ''' CdoJournal_BillingInformation "0x8535" belongs to set 4 (CdoPropSetID4).
    ''' "BillingInformation" gives "{0820060000000000C000000000000046}0x8535".
    ''' </summary>
    Public Const CdoJournal_BillingInformation As String = "0x8535"
    Public Const CdoJournal_Mileage As String = "0x8534"
    ''' <summary>
    ''' CdoJournal_Companies "0x8539" and CdoJournal_ContactNames "0x853A" are adjacent ids. Both
    ''' are returned joined with set 4.
    ''' </summary>
    Public Const CdoJournal_Companies As String = "0x8539"
    Public Const CdoJournal_ContactNames As String = "0x853A"
    ''' <summary>
    ''' These two repeat the Journal values 0x8534 and 0x8535 in the same set. A contact field and a
    ''' journal field with these names therefore resolve to one identical string. GetPropId's
    ''' "Mileage" and "BillingInformation" read the Journal constants.
    ''' </summary>
    Public Const CdoContact_Mileage As String = "0x8534"                    'Contact property
    Public Const CdoContact_BillingInformation As String = "0x8535"         'Contact property

    ''' <summary>
    ''' Everything from here down to CdoPR_OutlookInternalVersion is joined with CdoPropSetID4 by
    ''' GetPropId ("Private", "FlagDueBy", "FlagRequest" and the two version names). The 0x85xx ids
    ''' only have meaning in that set.
    ''' </summary>
    Public Const CdoPR_Private As String = "0x8506"  'MAPI prop applies to task, calendar, and journal
    ''' <summary>
    ''' The reminder ids in set 4 are ReminderSet 0x8503, ReminderOverride 0x851C, ReminderSound
    ''' 0x851E and ReminderFile 0x851F. ReminderSet is one above the 0x8502 shared by
    ''' CdoPR_ReminderTime and CdoPR_FLAG_DUE_BY.
    ''' </summary>
    Public Const CdoPR_ReminderOverride As String = "0x851C"
    Public Const CdoPR_ReminderSound As String = "0x851E"
    Public Const CdoPR_ReminderSet As String = "0x8503"
    Public Const CdoPR_ReminderFile As String = "0x851F"
    ''' <summary>
    ''' CdoPR_FLAG_TEXT "0x8530" is returned for the "FlagRequest" label, joined with set 4.
    ''' </summary>
    Public Const CdoPR_FLAG_TEXT As String = "0x8530"        'MAPI prop, apply to task, calendar, mail, contact, note
    Public Const CdoPR_FLAG_DUE_BY As String = "0x8502"      'MAPI prop, apply to task, calendar, mail, contact, note
    ''' <summary>
    ''' CdoPR_FLAG_DUE_BY_NEXT "0x8560" is in the same 0x85xx range as the other set 4 ids.
    ''' </summary>
    Public Const CdoPR_FLAG_DUE_BY_NEXT As String = "0x8560"
    ''' <summary>
    ''' CdoPR_CommonStart "0x8516" and CdoPR_CommonEnd "0x8517" are adjacent ids in set 4.
    ''' </summary>
    Public Const CdoPR_CommonStart As String = "0x8516"      'MAPI prop, task and calendar start
    Public Const CdoPR_CommonEnd As String = "0x8517"        'MAPI prop, task and calendar end
    ''' <summary>
    ''' CdoPR_OutlookVersion "0x8554" and CdoPR_OutlookInternalVersion "0x8552" are both returned
    ''' joined with set 4.
    ''' </summary>
    Public Const CdoPR_OutlookVersion As String = "0x8554"     'MAPI prop
    Public Const CdoPR_OutlookInternalVersion As String = "0x8552"     'MAPI prop

    'Common prop set properties
    Public Const CdoPropSetID5 As String = "2903020000000000C000000000000046"  'Common property set
    ''' <summary>
    ''' This is a property name, not a hex id, and it lives under CdoPropSetID5 (Cdoprop5 in byte
    ''' order). GetPropId returns "Keywords" on its own, without braces or a set. A caller that
    ''' looks for a leading "{" or for "0x" will find neither.
    ''' </summary>
    Public Const CdoPR_Categories As String = "Keywords"     'MAPI prop

    'Note property set properties
    Public Const CdoPropSetID6 As String = "0E20060000000000C000000000000046" 'Note property set
    ''' <summary>
    ''' This first id belongs to CdoPropSetID6, which is Cdoprop6 in byte order. GetPropId has no
    ''' Case that uses set 6 or these Note ids, so they are only reachable by direct reference to
    ''' the constants.
    ''' </summary>
    Public Const CdoNote_Color As String = "0x8B00"
    ''' <summary>
    ''' CdoNote_Width "0x8B02" and CdoNote_Height "0x8B03" are adjacent, with CdoNote_Color at
    ''' 0x8B00. All three are meant for set 6.
    ''' </summary>
    Public Const CdoNote_Width As String = "0x8B02"
    Public Const CdoNote_Height As String = "0x8B03"

    'Log property set properties
    Public Const CdoPropSetID7 As String = "0A20060000000000C000000000000046" 'Log property set
    ''' <summary>
    ''' This first id belongs to CdoPropSetID7, which is Cdoprop7 in byte order (0006200A becomes 0A
    ''' 20 06 00). GetPropId pairs these 0x87xx ids with set 7 for "End", "EntryType", the Doc*
    ''' names and the Journal_* names.
    ''' </summary>
    Public Const CdoJournal_EntryType As String = "0x8712"
    ''' <summary>
    ''' CdoJournal_Start "0x8706", Duration "0x8707" and End "0x8708" are consecutive.
    ''' "Journal_Start" and "End" use the first and last of these with set 7.
    ''' </summary>
    Public Const CdoJournal_Start As String = "0x8706"
    Public Const CdoJournal_End As String = "0x8708"
    Public Const CdoJournal_Duration As String = "0x8707"
    ''' <summary>
    ''' DocPrinted to DocPosted are 0x870E to 0x8711, and CdoJournal_EntryType 0x8712 follows
    ''' directly after them.
    ''' </summary>
    Public Const CdoJournal_DocPrinted As String = "0x870E"
    Public Const CdoJournal_DocSaved As String = "0x870F"
    Public Const CdoJournal_DocRouted As String = "0x8710"
    Public Const CdoJournal_DocPosted As String = "0x8711"
    ''' <summary>
    ''' CdoJournal_Entry "0x8700" is what "Type" returns. It is a different id from
    ''' CdoJournal_EntryType "0x8712", which "EntryType" returns.
    ''' </summary>
    Public Const CdoJournal_Entry As String = "0x8700"
    ''' <summary>
    ''' CdoJournal_StartDate "0x8704" and CdoJournal_StartTime "0x8705" come just before
    ''' CdoJournal_Start "0x8706". Three labels therefore reach three adjacent ids.
    ''' </summary>
    Public Const CdoJournal_StartDate As String = "0x8704"     'MAPI prop
    Public Const CdoJournal_StartTime As String = "0x8705"     'MAPI prop

    ''' <summary>
    ''' This holds &amp;H101E, which is the multi-value bit &amp;H1000 Or PT_STRING8 (&amp;H1E). For
    ''' example, PR_EMS_AB_CHILD_RDNS = -520162 = &amp;HFFF8101E ends in exactly this word. The test
    ''' (tag And &amp;HFFFF) = PT_MV_FLAG therefore matches only multi-valued 8-bit string tags, not
    ''' multi-valued tags of other types.
    ''' </summary>
    Public Const PT_MV_FLAG As Short = &H101E
    ''' <summary>
    ''' The type codes are Short because a type fills exactly the low 16 bits of a tag. Comparing
    ''' (tag And &amp;HFFFF) with one of these values gives the type. For example, CdoPR_HTML And
    ''' &amp;HFFFF = 258 = PT_BINARY. To build a tag, (id * 65536) Or type overflows Integer once id
    ''' reaches &amp;H8000, so that arithmetic has to be done in Long first.
    ''' </summary>
    Public Const PT_BINARY As Short = 258
    ''' <summary>
    ''' BOOLEAN tags end in &amp;H0B = 11. For example, CdoPR_HASATTACH = 236650507 =
    ''' &amp;H0E1B000B.
    ''' </summary>
    Public Const PT_BOOLEAN As Short = 11
    ''' <summary>
    ''' The fixed-width scalar codes here are NULL 1, SHORT 2, LONG 3, FLOAT 4, DOUBLE 5, CURRENCY 6
    ''' and APPTIME 7. Comparing a tag's low word with one of them tells how wide the stored value
    ''' is. For example, CdoPR_IMPORTANCE And &amp;HFFFF = 3 means 32 bits.
    ''' </summary>
    Public Const PT_CURRENCY As Short = 6
    ''' <summary>
    ''' PT_OBJECT (13 = &amp;H0D) is the type word of CdoPR_ATTACH_DATA_OBJ, the PR_EMS_AB_*_O tags
    ''' and CdoPR_CONTAINER_CONTENTS (&amp;H360F000D). A tag ending in it yields an object.
    ''' </summary>
    Public Const PT_OBJECT As Short = 13
    ''' <summary>
    ''' PT_CLSID (72 = &amp;H48) appears, for example, in CdoPR_FORM_CLSID = 855769160 =
    ''' &amp;H33020048, whose value is a 16-byte GUID.
    ''' </summary>
    Public Const PT_CLSID As Short = 72
    Public Const PT_APPTIME As Short = 7
    Public Const PT_DOUBLE As Short = 5
    ''' <summary>
    ''' PT_SHORT (2) is the type word of CdoPR_GENDER = 978124802 = &amp;H3A4D0002.
    ''' </summary>
    Public Const PT_SHORT As Short = 2
    ''' <summary>
    ''' PT_LONG (3) is the type word of CdoPR_IMPORTANCE = 1507331 = &amp;H00170003. Adding 17
    ''' (&amp;H11) to such a tag gives the 64-bit &amp;H14 form of the same id, as the _EXTENDED
    ''' pairs show.
    ''' </summary>
    Public Const PT_LONG As Short = 3
    Public Const PT_NULL As Short = 1
    ''' <summary>
    ''' All PT_ values, including PT_MV_FLAG (4126), are below &amp;H8000. Widening one of these
    ''' Shorts to Integer before an And or Or with a tag therefore keeps it positive and sets no
    ''' high bits.
    ''' </summary>
    Public Const PT_FLOAT As Short = 4
    ''' <summary>
    ''' Every 8-bit string tag in this module ends in &amp;H1E. Replacing the low word with
    ''' PT_UNICODE selects the same property as UTF-16: CdoPR_SUBJECT 3604510 (&amp;H0037001E)
    ''' becomes 3604511 (&amp;H0037001F).
    ''' </summary>
    Public Const PT_STRING8 As Short = &H1E
    ''' <summary>
    ''' PT_ERROR is &amp;HA (10), between PT_BOOLEAN (11) and PT_APPTIME (7) in value. It is one
    ''' more code that (tag And &amp;HFFFF) can be compared against.
    ''' </summary>
    Public Const PT_ERROR As Short = &HA
    Public Const PT_UNICODE As Short = &H1F
    ''' <summary>
    ''' SYSTIME tags end in &amp;H40 = 64. For example, CdoPR_CREATION_TIME = 805765184 =
    ''' &amp;H30070040, and CdoPR_CLIENT_SUBMIT_TIME = 3735616 = &amp;H00390040.
    ''' </summary>
    Public Const PT_SYSTIME As Short = &H40

    ''' <summary>
    ''' 972947486 = &amp;H39FE001E, an 8-bit string. No label in GetPropId returns this tag.
    ''' </summary>
    Public Const PR_SMTP_ADDRESS As Integer = 972947486

    ''' <summary>
    ''' Converts a property name to its mapi propertyid, so you don't have to remember them all.
    ''' </summary>
    ''' <param name="sName">The name of the property</param>
    ''' <returns>The property tag, or the property set guid in braces followed by the property id</returns>
    ''' <remarks>Call it like this: varPropID=GetPropId("myProp")</remarks>
    Public Function GetPropId(ByRef sName As String) As Object
        ' GetPropId returns one of three shapes inside an Object, so callers must check the
        ' runtime type before using the result. Fixed fields give an Integer tag: "Subject" gives
        ' 3604510. Named fields give a String of the form "{set}0xNNNN": "ActualWork" gives
        ' "{0320060000000000C000000000000046}0x8110". A few names give a bare String with no set:
        ' "Categories" gives "Keywords" and "Role" gives "0x8127". A name that matches no Case,
        ' including an empty or Nothing name, leaves the result at its default of Nothing.
        On Error GoTo ErrHandler

        ' Matching is exact and follows the module's Option Compare setting. Under the default
        ' Binary compare, "subject" or "Subject " matches nothing and the call returns Nothing.
        ' Some labels contain a space ("Message Class", "Modified By", "Assigned To") and must be
        ' passed with it. Select Case takes the first matching label, so a new Case that repeats
        ' an existing label would never be reached.
        Select Case sName
            ' A fixed tag is an Integer assigned to the Object result, so the caller receives a
            ' boxed Integer. "TypeOf result Is Integer" separates such tags from the String
            ' shapes. "Account", for example, gives 973078558.
            Case "Account"
                GetPropId = CdoPR_ACCOUNT
            Case "ActualWork"
                ' The named form is three strings joined with no separator: an opening brace, the
                ' set id, a closing brace, then the hex id. Set 2 plus "0x8110" becomes
                ' "{0320060000000000C000000000000046}0x8110". Adding spaces or dashes changes the
                ' string a caller receives.
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_ActualWork
            ' "AllDayEvent" gives "{0220060000000000C000000000000046}0x8215", the set 1 id.
            Case "AllDayEvent"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_AllDayEvent
            ' "Anniversary" returns CdoPR_WEDDING_ANNIVERSARY = 977338432 = &H3A410040, a SYSTIME
            ' tag.
            Case "Anniversary"
                GetPropId = CdoPR_WEDDING_ANNIVERSARY
            ' "AssistantName" returns CdoPR_ASSISTANT = 976224286 = &H3A30001E. The label and the
            ' constant name differ.
            Case "AssistantName"
                GetPropId = CdoPR_ASSISTANT
            ' "AssistantTelephoneNumber" returns 976093214 = &H3A2E001E, an 8-bit string.
            Case "AssistantTelephoneNumber"
                GetPropId = CdoPR_ASSISTANT_TELEPHONE_NUMBER
            Case "Attachment"
                ' "Attachment" returns CdoPR_HASATTACH, a Boolean tag (&H0B) that says whether
                ' attachments exist. It does not return the attachments themselves.
                GetPropId = CdoPR_HASATTACH
            ' "Bcc" returns CdoPR_DISPLAY_BCC = 235012126 = &H0E02001E, a single 8-bit string. CC
            ' (&H0E03001E) and TO (&H0E04001E) follow at the next two ids.
            Case "Bcc"
                GetPropId = CdoPR_DISPLAY_BCC
            ' "BillingInformation" reads the Journal constant. Because
            ' CdoContact_BillingInformation holds the same "0x8535", the result would be identical
            ' either way.
            Case "BillingInformation"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoJournal_BillingInformation
            Case "Birthday"
                GetPropId = CdoPR_BIRTHDAY
            Case "Body"
                ' CdoPR_BODY = &H1000001E is PT_STRING8. Text read through this tag comes back as
                ' 8-bit characters.
                GetPropId = CdoPR_BODY
            ' "BusinessAddress" returns the named "{0420060000000000C000000000000046}0x801B". The
            ' business street, city and other parts below it are also named strings in set 3.
            Case "BusinessAddress"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddress
            Case "BusinessAddressCity"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddressCity
            Case "BusinessAddressCountry"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddressCountry
            Case "BusinessAddressPostalCode"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddressPostalCode
            Case "BusinessAddressPostOfficeBox"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddressPostOfficeBox
            Case "BusinessAddressState"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddressState
            ' All four labels return one id. Because Street1, Street2 and Street3 read and write
            ' the same field, setting one replaces what the others hold.
            Case "BusinessAddressStreet", "BusinessAddressStreet1", "BusinessAddressStreet2", "BusinessAddressStreet3"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_BusinessAddressStreet
            ' "BusinessFaxNumber" returns the fixed tag 975437854 = &H3A24001E, so unlike the
            ' business address labels it yields an Integer.
            Case "BusinessFaxNumber"
                GetPropId = CdoPR_BUSINESS_FAX_NUMBER
            Case "BusinessHomePage"
                GetPropId = CdoPR_BUSINESS_HOME_PAGE
            ' "BusinessTelephoneNumber" returns 973602846 = &H3A08001E.
            ' CdoPR_OFFICE_TELEPHONE_NUMBER holds the same number.
            Case "BusinessTelephoneNumber"
                GetPropId = CdoPR_BUSINESS_TELEPHONE_NUMBER
            Case "Business2TelephoneNumber"
                GetPropId = CdoPR_BUSINESS2_TELEPHONE_NUMBER
            Case "BusyStatus"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_BusyStatus
            ' "CallbackTelephoneNumber" returns 973209630 = &H3A02001E.
            Case "CallbackTelephoneNumber"
                GetPropId = CdoPR_CALLBACK_TELEPHONE_NUMBER
            Case "CarTelephoneNumber"
                GetPropId = CdoPR_CAR_TELEPHONE_NUMBER
            Case "Categories"
                GetPropId = CdoPR_Categories
            Case "Cc"
                GetPropId = CdoPR_DISPLAY_CC
            ' "Children" returns CdoPR_CHILDRENS_NAMES = 978849822 = &H3A58101E. Its low word
            ' equals PT_MV_FLAG, so the value is a list of 8-bit strings.
            Case "Children"
                GetPropId = CdoPR_CHILDRENS_NAMES
            ' "Companies" gives "{0820060000000000C000000000000046}0x8539", set 4.
            Case "Companies"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoJournal_Companies
            Case "CompanyAndFullName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_CompanyAndFullName
            Case "CompanyLastFirstNoSpace"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_CompanyLastFirstNoSpace
            Case "CompanyLastFirstSpaceOnly"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_CompanyLastFirstSpaceOnly
            ' "CompanyMainTelephoneNumber" returns CdoPR_COMPANY_MAIN_PHONE_NUMBER = 978780190 =
            ' &H3A57001E. The label says Telephone, while the constant says PHONE.
            Case "CompanyMainTelephoneNumber"
                GetPropId = CdoPR_COMPANY_MAIN_PHONE_NUMBER
            Case "CompanyName"
                GetPropId = CdoPR_COMPANY_NAME
            ' "Complete" gives "{0320060000000000C000000000000046}0x811C", the task-set id.
            Case "Complete"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_Complete
            Case "ComputerNetworkName"
                GetPropId = CdoPR_COMPUTER_NETWORK_NAME
            Case "ContactNames"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoJournal_ContactNames
            ' "ConversationIndex" returns &H00710102, a binary tag, so its value is a byte array.
            ' "ConversationTopic" on the next Case is &H0070001E, text.
            Case "ConversationIndex"
                GetPropId = CdoPR_CONVERSATION_INDEX
            Case "ConversationTopic"
                GetPropId = CdoPR_CONVERSATION_TOPIC
            Case "CreationTime"
                GetPropId = CdoPR_CREATION_TIME
            Case "CustomerID"
                GetPropId = CdoPR_CUSTOMER_ID
            ' "DateCompleted" gives the set 2 id 0x810F, between TeamTask 0x8103 and ActualWork
            ' 0x8110 in value.
            Case "DateCompleted"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_DateCompleted
            ' "DeferredDeliveryTime" returns 983104 = &H000F0040, a SYSTIME.
            Case "DeferredDeliveryTime"
                GetPropId = CdoPR_DEFERRED_DELIVERY_TIME
            ' "Department" returns CdoPR_DEPARTMENT_NAME = 974651422 = &H3A18001E.
            Case "Department"
                GetPropId = CdoPR_DEPARTMENT_NAME
            ' The four Doc* labels all join set 7 with 0x870E to 0x8711. "DocPosted" gives
            ' "{0A20060000000000C000000000000046}0x8711".
            Case "DocPosted"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_DocPosted
            Case "DocPrinted"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_DocPrinted
            Case "DocRouted"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_DocRouted
            Case "DocSaved"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_DocSaved
            ' "DueDate" is the task due date, 0x8105 in set 2. The appointment end is the separate
            ' "Appt_EndDate".
            Case "DueDate"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_DueDate
            ' The item-kind prefix chooses the set, because appointment, task and log each define
            ' their own duration id. Appt_ uses set 1 with 0x8213, Task_ uses set 2 with 0x8106,
            ' and Journal_ uses set 7 with 0x8707.
            Case "Appt_Duration"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_Duration
            Case "Task_Duration"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_Duration
            Case "Journal_Duration"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_Duration
            ' The Email labels and constant names differ. "EmailNAddress" reads the *EmailAddress
            ' constant, "EmailNAddressType" the *AddrType constant, "EmailNDisplayName" the
            ' *OriginalDisplayName and "EmailNEntryID" the *OriginalEntryID. All are in set 3.
            Case "Email1Address"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_EmailEmailAddress
            Case "Email1AddressType"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_EmailAddrType
            Case "Email1DisplayName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_EmailOriginalDisplayName
            Case "Email1EntryID"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_EmailOriginalEntryID
            Case "Email2Address"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email2EmailAddress
            Case "Email2AddressType"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email2AddrType
            Case "Email2DisplayName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email2OriginalDisplayName
            Case "Email2EntryID"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email2OriginalEntryID
            Case "Email3Address"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email3EmailAddress
            Case "Email3AddressType"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email3AddrType
            Case "Email3DisplayName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email3OriginalDisplayName
            Case "Email3EntryID"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_Email3OriginalEntryID
            ' "Appt_EndDate" is the appointment end in set 1. The unprefixed "End" on the next
            ' Case is the log end, 0x8708 in set 7.
            Case "Appt_EndDate"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_EndDate
            Case "End"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_End
            ' The label is spelled "EntryId", while the e-mail labels use "EntryID". Under Binary
            ' compare, "EntryID" matches nothing here and returns Nothing.
            Case "EntryId"
                GetPropId = CdoPR_ENTRYID
            ' "EntryType" gives set 7 with 0x8712. "Type" further down gives set 7 with 0x8700, a
            ' different id.
            Case "EntryType"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_EntryType
            ' "ExpiryTime" returns 1376320 = &H00150040, a SYSTIME.
            Case "ExpiryTime"
                GetPropId = CdoPR_EXPIRY_TIME
            ' "FileAs" gives "{0420060000000000C000000000000046}0x8005".
            Case "FileAs"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_FileUnder
            ' "FirstName" returns CdoPR_GIVEN_NAME = 973471774 = &H3A06001E.
            Case "FirstName"
                GetPropId = CdoPR_GIVEN_NAME
            Case "FlagDueBy"
                ' "FlagDueBy" and "FlagRequest" both go to set 4, with ids 0x8502 and 0x8530.
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoPR_FLAG_DUE_BY
            ' "FlagStatus" returns the fixed Integer &H10900003, while its neighbours "FlagDueBy"
            ' and "FlagRequest" return set 4 strings.
            Case "FlagStatus"
                GetPropId = CdoPR_FLAG_STATUS
            Case "FlagRequest"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoPR_FLAG_TEXT
            Case "FTPSite"
                GetPropId = CdoPR_FTP_SITE
            Case "FullName"
                ' "FullName" returns CdoPR_DISPLAY_NAME (805371934 = &H3001001E).
                GetPropId = CdoPR_DISPLAY_NAME
            ' "FullNameAndCompany" gives the set 3 id 0x8019, one above "CompanyAndFullName"
            ' (0x8018).
            Case "FullNameAndCompany"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_FullNameAndCompany
            Case "Gender"
                GetPropId = CdoPR_GENDER
            ' "GovernmentIDNumber" returns 973537310 = &H3A07001E.
            Case "GovernmentIDNumber"
                GetPropId = CdoPR_GOVERNMENT_ID_NUMBER
            ' The singular "Hobby" returns CdoPR_HOBBIES = 977469470 = &H3A43001E.
            Case "Hobby"
                GetPropId = CdoPR_HOBBIES
            ' "HomeAddress" is a named set 3 string (0x801A). The home address parts below are
            ' fixed Integer tags, so one family of labels yields two result shapes.
            Case "HomeAddress"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_HomeAddress
            ' "HomeAddressCity" returns 978911262 = &H3A59001E. The home parts occupy ids &H3A59
            ' to &H3A5E.
            Case "HomeAddressCity"
                GetPropId = CdoPR_HOME_ADDRESS_CITY
            Case "HomeAddressCountry"
                GetPropId = CdoPR_HOME_ADDRESS_COUNTRY
            Case "HomeAddressPostalCode"
                GetPropId = CdoPR_HOME_ADDRESS_POSTAL_CODE
            Case "HomeAddressPostOfficeBox"
                GetPropId = CdoPR_HOME_ADDRESS_POST_OFFICE_BOX
            Case "HomeAddressState"
                GetPropId = CdoPR_HOME_ADDRESS_STATE_OR_PROVINCE
            ' As with the business street, all four labels map to CdoPR_HOME_ADDRESS_STREET, which
            ' is a single field.
            Case "HomeAddressStreet", "HomeAddressStreet1", "HomeAddressStreet2", "HomeAddressStreet3"
                GetPropId = CdoPR_HOME_ADDRESS_STREET
            ' "HomeFaxNumber" returns 975503390 = &H3A25001E.
            Case "HomeFaxNumber"
                GetPropId = CdoPR_HOME_FAX_NUMBER
            ' "HomeTelephoneNumber" returns 973668382 = &H3A09001E, one id above the business
            ' number &H3A08.
            Case "HomeTelephoneNumber"
                GetPropId = CdoPR_HOME_TELEPHONE_NUMBER
            Case "Home2TelephoneNumber"
                GetPropId = CdoPR_HOME2_TELEPHONE_NUMBER
            Case "HTMLBody"
                ' CdoPR_HTML = 269680898 = &H10130102, whose type word is PT_BINARY. A value read
                ' through this tag is therefore a byte array, not a String, unlike "Body", which
                ' is PT_STRING8.
                GetPropId = CdoPR_HTML
            ' "Importance" returns &H00170003, a PT_LONG.
            Case "Importance"
                GetPropId = CdoPR_IMPORTANCE
            ' "Initials" returns 973733918 = &H3A0A001E.
            Case "Initials"
                GetPropId = CdoPR_INITIALS
            Case "InternetFreeBusyAddress"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_InternetFreeBusyAddress
            Case "ISDNNumber"
                GetPropId = CdoPR_ISDN_NUMBER
            ' The prefix decides the set: set 1 with 0x8223 or set 2 with 0x8126. There is no
            ' unprefixed "IsRecurring" label.
            Case "Appt_IsRecurring"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_IsRecurring
            Case "Task_IsRecurring"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_IsRecurring
            Case "JobTitle"
                GetPropId = CdoPR_TITLE
            Case "Language"
                GetPropId = CdoPR_LANGUAGE
            ' "LastFirstAndSuffix" gives the set 3 id 0x8036, the highest of the LastFirst group.
            Case "LastFirstAndSuffix"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_LastFirstAndSuffix
            Case "LastFirstNoSpace"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_LastFirstNoSpace
            Case "LastFirstNoSpaceCompany"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_LastFirstNoSpaceCompany
            Case "LastFirstSpaceOnly"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_LastFirstSpaceOnly
            Case "LastFirstSpaceOnlyCompany"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_LastFirstSpaceOnlyCompany
            ' "LastModificationTime" returns 805830720 = &H30080040, a SYSTIME.
            Case "LastModificationTime"
                GetPropId = CdoPR_LAST_MODIFICATION_TIME
            ' "LastName" returns CdoPR_SURNAME = 974192670 = &H3A11001E.
            Case "LastName"
                GetPropId = CdoPR_SURNAME
            Case "LastNameAndFirstName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_LastNameAndFirstName
            ' "Appt_Location" returns the set 1 named id 0x8208. Plain "Location" returns the
            ' fixed tag CdoPR_LOCATION. They are different identifiers.
            Case "Appt_Location"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_Location
            Case "Location"
                GetPropId = CdoPR_LOCATION
            ' "MailingAddress" returns CdoPR_POSTAL_ADDRESS = 974454814 = &H3A15001E, a fixed tag,
            ' unlike the named "BusinessAddress".
            Case "MailingAddress"
                GetPropId = CdoPR_POSTAL_ADDRESS
            Case "MailingAddressCity"
                ' CdoPR_LOCALITY equals CdoPR_BUSINESS_ADDRESS_CITY, and each MailingAddress* tag
                ' here equals the matching CdoPR_BUSINESS_ADDRESS_* tag. The Business* labels in
                ' this Select return named strings rather than those tags.
                GetPropId = CdoPR_LOCALITY
            ' CdoPR_COUNTRY = 975568926 = &H3A26001E. Unlike the city, state, postal-code, box and
            ' street tags, this number differs from CdoPR_BUSINESS_ADDRESS_COUNTRY (-2137718754).
            Case "MailingAddressCountry"
                GetPropId = CdoPR_COUNTRY
            Case "MailingAddressPostalCode"
                GetPropId = CdoPR_POSTAL_CODE
            Case "MailingAddressPostOfficeBox"
                GetPropId = CdoPR_POST_OFFICE_BOX
            Case "MailingAddressState"
                GetPropId = CdoPR_STATE_OR_PROVINCE
            ' All four labels map to CdoPR_STREET_ADDRESS. That is the same number as
            ' CdoPR_BUSINESS_ADDRESS_STREET, while "BusinessAddressStreet" itself returns the
            ' contact-set string.
            Case "MailingAddressStreet", "MailingAddressStreet1", "MailingAddressStreet2", "MailingAddressStreet3"
                GetPropId = CdoPR_STREET_ADDRESS
            ' "ManagerName" returns 978190366 = &H3A4E001E.
            Case "ManagerName"
                GetPropId = CdoPR_MANAGER_NAME
            Case "Message Class"
                ' This label contains a space, so "MessageClass" matches nothing.
                GetPropId = CdoPR_MESSAGE_CLASS
            ' "MiddleName" returns 977535006 = &H3A44001E.
            Case "MiddleName"
                GetPropId = CdoPR_MIDDLE_NAME
            Case "Mileage"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoJournal_Mileage
            Case "MobileTelephoneNumber"
                ' CdoPR_MOBILE_TELEPHONE_NUMBER equals CdoPR_CELLULAR_TELEPHONE_NUMBER, so there
                ' is only one field behind this label.
                GetPropId = CdoPR_MOBILE_TELEPHONE_NUMBER
            Case "Modified By", "ModifiedBy"
                ' Both spellings are accepted and give PR_LAST_MODIFIER_NAME.
                GetPropId = PR_LAST_MODIFIER_NAME
            ' The label is "NickName" with a capital N, returning 978255902 = &H3A4F001E. Under
            ' Binary compare, "Nickname" matches nothing.
            Case "NickName"
                GetPropId = CdoPR_NICKNAME
            Case "OfficeLocation"
                GetPropId = CdoPR_OFFICE_LOCATION
            Case "OptionalAttendees"
                ' "OptionalAttendees" returns the same tag as "Cc". "RequiredAttendees" and
                ' "Assigned" return the same tag as "To".
                GetPropId = CdoPR_DISPLAY_CC
            Case "OrganizationalIDNumber"
                GetPropId = CdoPR_ORGANIZATIONAL_ID_NUMBER
            Case "Organizer"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_Organizer
            ' "OtherAddress" is the named set 3 id 0x801C. The other-address parts below are fixed
            ' tags in the &H3A5F to &H3A64 range.
            Case "OtherAddress"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_OtherAddress
            ' "OtherAddressCity" returns 979304478 = &H3A5F001E.
            Case "OtherAddressCity"
                GetPropId = CdoPR_OTHER_ADDRESS_CITY
            Case "OtherAddressCountry"
                GetPropId = CdoPR_OTHER_ADDRESS_COUNTRY
            Case "OtherAddressPostalCode"
                GetPropId = CdoPR_OTHER_ADDRESS_POSTAL_CODE
            Case "OtherAddressPostOfficeBox"
                GetPropId = CdoPR_OTHER_ADDRESS_POST_OFFICE_BOX
            Case "OtherAddressState"
                GetPropId = CdoPR_OTHER_ADDRESS_STATE_OR_PROVINCE
            ' All four labels map to CdoPR_OTHER_ADDRESS_STREET.
            Case "OtherAddressStreet", "OtherAddressStreet1", "OtherAddressStreet2", "OtherAddressStreet3"
                GetPropId = CdoPR_OTHER_ADDRESS_STREET
            ' "OtherFaxNumber" returns the primary fax tag &H3A23001E.
            Case "OtherFaxNumber"
                GetPropId = CdoPR_PRIMARY_FAX_NUMBER
            Case "OtherTelephoneNumber"
                GetPropId = CdoPR_OTHER_TELEPHONE_NUMBER
            ' "OutlookInternalVersion" gives set 4 with 0x8552, two below "OutlookVersion"
            ' (0x8554).
            Case "OutlookInternalVersion"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoPR_OutlookInternalVersion
            Case "OutlookVersion"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoPR_OutlookVersion
            Case "Owner", "Assigned To"
                ' "Owner" and "Assigned To" return the fixed PR_CREATOR_NAME, while "Task_Owner"
                ' returns the task-set id 0x811F. These are separate fields.
                GetPropId = PR_CREATOR_NAME
            Case "Task_Owner"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_Owner
            Case "PagerNumber"
                ' CdoPR_PAGER_TELEPHONE_NUMBER has the same number as
                ' CdoPR_BEEPER_TELEPHONE_NUMBER.
                GetPropId = CdoPR_PAGER_TELEPHONE_NUMBER
            ' "PercentComplete" gives "{0320060000000000C000000000000046}0x8102".
            Case "PercentComplete"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_PercentComplete
            ' "PersonalHomePage" returns &H3A50001E and "BusinessHomePage" returns &H3A51001E.
            ' "WebPage" gives the named set 3 id 0x802B, a third, separate field.
            Case "PersonalHomePage"
                GetPropId = CdoPR_PERSONAL_HOME_PAGE
            ' "PrimaryTelephoneNumber" returns 974782494 = &H3A1A001E.
            Case "PrimaryTelephoneNumber"
                GetPropId = CdoPR_PRIMARY_TELEPHONE_NUMBER
            ' "Priority" returns &H00260003. It is separate from "Importance" (&H00170003).
            Case "Priority"
                GetPropId = CdoPR_PRIORITY
            ' "Private" gives "{0820060000000000C000000000000046}0x8506".
            Case "Private"
                GetPropId = "{" & CdoPropSetID4 & "}" & CdoPR_Private
            ' "Profession" returns 977666078 = &H3A46001E.
            Case "Profession"
                GetPropId = CdoPR_PROFESSION
            ' "RadioTelephoneNumber" returns 974979102 = &H3A1D001E.
            Case "RadioTelephoneNumber"
                GetPropId = CdoPR_RADIO_TELEPHONE_NUMBER
            Case "ReadReceiptRequested"
                GetPropId = CdoPR_READ_RECEIPT_REQUESTED
            ' "ReceivedByEntryID" returns 4129026 = &H003F0102, a binary tag. "ReceivedByName"
            ' returns 4194334 = &H0040001E, the next id.
            Case "ReceivedByEntryID"
                GetPropId = CdoPR_RECEIVED_BY_ENTRYID
            Case "ReceivedByName"
                GetPropId = CdoPR_RECEIVED_BY_NAME
            ' "ReceivedOnBehalfOfEntryID" returns 4391170 = &H00430102, binary. Its name partner
            ' is 4456478 = &H0044001E.
            Case "ReceivedOnBehalfOfEntryID"
                GetPropId = CdoPR_RCVD_REPRESENTING_ENTRYID
            Case "ReceivedOnBehalfOfName"
                GetPropId = CdoPR_RCVD_REPRESENTING_NAME
            Case "ReceivedTime"
                ' CdoPR_MESSAGE_DELIVERY_TIME = 235274304 = &H0E060040, a SYSTIME tag.
                GetPropId = CdoPR_MESSAGE_DELIVERY_TIME
            ' "RecurrencePattern" gives set 1 with 0x8232. "RecurrenceState" (0x8216) and
            ' "RecurrenceType" (0x8231) also use set 1.
            Case "RecurrencePattern"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_RecurrencePattern
            Case "RecurrenceState"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_RecurrenceState
            Case "RecurrenceType"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_RecurrenceType
            Case "ReferredBy"
                ' CdoPR_REFERRED_BY_NAME has the same number as CdoPR_PREFERRED_BY_NAME.
                GetPropId = CdoPR_REFERRED_BY_NAME
            Case "RequiredAttendees", "Assigned" '<-- From Mapi, otherwise it is bugged
                GetPropId = CdoPR_DISPLAY_TO
            ' "ResponseStatus" gives the set 1 id 0x8218.
            Case "ResponseStatus"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_ResponseStatus
            ' "ReplyTime" gives the named set 1 id 0x8222, not the fixed CdoPR_REPLY_TIME =
            ' 3145792 = &H00300040.
            Case "ReplyTime"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_ReplyTime
            Case "ReminderTime"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoPR_ReminderTime
            Case "Role"
                GetPropId = CdoPR_Role
            ' "SelectedMailingAddress" gives set 3 with 0x8022, a named string. The other
            ' MailingAddress* labels return fixed tags.
            Case "SelectedMailingAddress"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_SelectedAddress
            ' "SenderName" returns &H0C1A001E, an 8-bit string.
            Case "SenderName"
                GetPropId = CdoPR_SENDER_NAME
            ' "Sensitivity" returns &H00360003, a PT_LONG.
            Case "Sensitivity"
                GetPropId = CdoPR_SENSITIVITY
            Case "SentOn"
                ' CdoPR_CLIENT_SUBMIT_TIME = 3735616 = &H00390040, a SYSTIME tag.
                GetPropId = CdoPR_CLIENT_SUBMIT_TIME
            ' "SentOnBehalfOfName" returns 4325406 = &H0042001E.
            Case "SentOnBehalfOfName"
                GetPropId = CdoPR_SENT_REPRESENTING_NAME
            Case "Size"
                ' CdoPR_MESSAGE_SIZE is a 32-bit PT_LONG tag (&H0E080003). The wider size is under
                ' PR_MESSAGE_SIZE_EXTENDED.
                GetPropId = CdoPR_MESSAGE_SIZE
            ' "Spouse" returns CdoPR_SPOUSE_NAME = 977797150 = &H3A48001E.
            Case "Spouse"
                GetPropId = CdoPR_SPOUSE_NAME
            ' Each prefix selects a set: Appt_ uses set 1 with 0x820D, Task_ uses set 2 with
            ' 0x8104, and the three Journal_ labels use set 7 with 0x8704, 0x8706 or 0x8705.
            Case "Appt_StartDate"
                GetPropId = "{" & CdoPropSetID1 & "}" & CdoAppt_StartDate
            Case "Task_StartDate"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_StartDate
            Case "Journal_StartDate"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_StartDate
            Case "Journal_Start"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_Start
            Case "Journal_StartTime"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_StartTime
            ' "Status" returns the task status, set 2 with 0x8101, giving
            ' "{0320060000000000C000000000000046}0x8101".
            Case "Status"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_Status
            Case "Subject"
                GetPropId = CdoPR_SUBJECT
            Case "Suffix"
                ' "Suffix" maps to CdoPR_GENERATION. "Title" maps to CdoPR_DISPLAY_NAME_PREFIX,
                ' and "JobTitle" is the label that gives CdoPR_TITLE.
                GetPropId = CdoPR_GENERATION
            ' "TeamTask" gives set 2 with 0x8103.
            Case "TeamTask"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_TeamTask
            ' "TelexNumber" returns 975962142 = &H3A2C001E.
            Case "TelexNumber"
                GetPropId = CdoPR_TELEX_NUMBER
            Case "Title"
                GetPropId = CdoPR_DISPLAY_NAME_PREFIX
            ' "To" returns &H0E04001E. "Cc" is &H0E03001E and "Bcc" is &H0E02001E, three
            ' consecutive ids that each hold a single 8-bit string.
            Case "To"
                GetPropId = CdoPR_DISPLAY_TO
            ' "TotalWork" gives set 2 with 0x8111, one above "ActualWork".
            Case "TotalWork"
                GetPropId = "{" & CdoPropSetID2 & "}" & CdoTask_TotalWork
            ' "TTYTDDTelephoneNumber" returns CdoPR_TTYTDD_PHONE_NUMBER = 977993758 = &H3A4B001E.
            Case "TTYTDDTelephoneNumber"
                GetPropId = CdoPR_TTYTDD_PHONE_NUMBER
            ' "Type" gives "{0A20060000000000C000000000000046}0x8700", the set 7 log entry id.
            Case "Type"
                GetPropId = "{" & CdoPropSetID7 & "}" & CdoJournal_Entry
            ' "User1" to "User4" give set 3 with 0x804F to 0x8052 in order.
            Case "User1"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_UserField1
            Case "User2"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_UserField2
            Case "User3"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_UserField3
            Case "User4"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_UserField4
            ' "WebPage" gives "{0420060000000000C000000000000046}0x802B".
            Case "WebPage"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_WebPage
            ' The three Yomi labels give set 3 with 0x802E, 0x802C and 0x802D.
            Case "YomiCompanyName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_YomiCompanyName
            Case "YomiFirstName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_YomiFirstName
            Case "YomiLastName"
                GetPropId = "{" & CdoPropSetID3 & "}" & CdoContact_YomiLastName
        End Select

        ' The handler is switched off before Exit Function. This means the ErrHandler block runs
        ' only for errors raised inside the Select, and the function never falls through into
        ' ErrHandler on a normal exit.
        On Error GoTo 0
        Exit Function
' An error raised while the handler is active is stored in errNumber, and Resume Next carries on
' with the statement after the one that failed. The error therefore never reaches the caller, and
' GetPropId keeps whatever was assigned before the failure, possibly Nothing. Anything that needs
' to report a failed lookup has to test the returned value, because no exception will come out of
' this function.
ErrHandler:
        ' A Dim after the label still declares a procedure-level local, so its place inside the
        ' handler does not limit its scope.
        Dim errNumber As Integer

        ' Err.Number has to be read before Resume Next, because a Resume statement clears the Err
        ' object.
        errNumber = Err.Number
        Resume Next

    End Function

End Module
