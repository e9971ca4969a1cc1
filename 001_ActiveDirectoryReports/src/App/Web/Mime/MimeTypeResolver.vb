' Maps an extension string to a content-type string by testing it against a fixed sequence of keys
' fetched by index from Resources2.StringTable. The first key that equals it returns another entry
' from the same table. Both keys and results come from that table, so what each branch recognises
' and returns depends on the table's contents at those indexes, not on anything written here. Many
' keys share one result index, so a single result can serve several extensions. If no table key
' matches, Fallback.ExtensionFallback is consulted; failing that, the entry at index 1904 is
' returned as the default, and no state is kept between calls.
Namespace App.Web.Mime
    ''' <summary>
    ''' The class has no fields and no constructor logic, so every instance gives the same answer
    ''' for the same input, and a new instance per call behaves the same as one reused instance.
    ''' </summary>
    Public Class MimeTypeResolver

        ''' <summary>
        ''' The Function has no As clause, so its return type is Object and callers receive the
        ''' string typed as Object. The extension is not checked for Nothing, trimmed or stripped of
        ''' a leading dot before matching. VB string equality treats Nothing like an empty string,
        ''' so the caller must pass the extension exactly as the table keys hold it.
        ''' </summary>
        Function GetMimeType(extension As String)

            ' Cases are evaluated from top to bottom and the first equal key wins. Each key is
            ' fetched from the table only when its Case is reached, so an extension matched near
            ' the end, or not matched at all, costs one GetString call for every key tested before
            ' it, on every call. Equality follows the file's Option Compare setting, which is
            ' case-sensitive under the default Binary mode.
            Select Case extension

                ' Key 168 is tested first. It returns index 1824, which is also returned for keys
                ' 164, 416, 436 and 176, so five separate keys map to that one entry.
                Case Resources2.StringTable.GetString(168)
                    Return Resources2.StringTable.GetString(1824)

                ' This repeats the result of the branch above. If the table held the same string
                ' at indexes 168 and 164, this branch could never be reached, because the earlier
                ' one would always win.
                Case Resources2.StringTable.GetString(164)
                    Return Resources2.StringTable.GetString(1824)

                ' Worked trace: an extension equal to GetString(64) fetches the keys at 168, 164,
                ' 56 and then 64, four lookups, before returning GetString(1804). Key 404 further
                ' down returns that same entry.
                Case Resources2.StringTable.GetString(56)
                    Return Resources2.StringTable.GetString(1544)

                Case Resources2.StringTable.GetString(64)
                    Return Resources2.StringTable.GetString(1804)

                ' Key 72 returns 1548, the same entry as key 68 further down. Their relative order
                ' matters only if the two indexes held equal strings.
                Case Resources2.StringTable.GetString(72)
                    Return Resources2.StringTable.GetString(1548)

                Case Resources2.StringTable.GetString(132)
                    Return Resources2.StringTable.GetString(1552)

                Case Resources2.StringTable.GetString(136)
                    Return Resources2.StringTable.GetString(1556)

                Case Resources2.StringTable.GetString(140)
                    Return Resources2.StringTable.GetString(1560)

                Case Resources2.StringTable.GetString(144)
                    Return Resources2.StringTable.GetString(1564)

                ' Keys 156 and 160 both return index 17356, which no other branch uses.
                Case Resources2.StringTable.GetString(156)
                    Return Resources2.StringTable.GetString(17356)

                Case Resources2.StringTable.GetString(160)
                    Return Resources2.StringTable.GetString(17356)

                Case Resources2.StringTable.GetString(180)
                    Return Resources2.StringTable.GetString(748)

                ' From here, most keys step by four and take results that also step by four. For
                ' example, 188 gives 1572, 192 gives 1576 and 200 gives 1580, with exceptions such
                ' as 196 giving 1456.
                Case Resources2.StringTable.GetString(188)
                    Return Resources2.StringTable.GetString(1572)

                Case Resources2.StringTable.GetString(192)
                    Return Resources2.StringTable.GetString(1576)

                Case Resources2.StringTable.GetString(196)
                    Return Resources2.StringTable.GetString(1456)

                Case Resources2.StringTable.GetString(200)
                    Return Resources2.StringTable.GetString(1580)

                Case Resources2.StringTable.GetString(204)
                    Return Resources2.StringTable.GetString(1584)

                Case Resources2.StringTable.GetString(208)
                    Return Resources2.StringTable.GetString(1588)

                Case Resources2.StringTable.GetString(212)
                    Return Resources2.StringTable.GetString(1592)

                Case Resources2.StringTable.GetString(216)
                    Return Resources2.StringTable.GetString(1596)

                Case Resources2.StringTable.GetString(220)
                    Return Resources2.StringTable.GetString(1600)

                Case Resources2.StringTable.GetString(224)
                    Return Resources2.StringTable.GetString(1604)

                ' Result 1608 is shared by seven keys: 228 here, and 656, 652, 636, 648, 644 and
                ' 640 near the end. A change to that one table entry changes the answer for all
                ' seven.
                Case Resources2.StringTable.GetString(228)
                    Return Resources2.StringTable.GetString(1608)

                Case Resources2.StringTable.GetString(232)
                    Return Resources2.StringTable.GetString(1616)

                Case Resources2.StringTable.GetString(236)
                    Return Resources2.StringTable.GetString(1620)

                Case Resources2.StringTable.GetString(240)
                    Return Resources2.StringTable.GetString(1624)

                Case Resources2.StringTable.GetString(244)
                    Return Resources2.StringTable.GetString(1628)

                Case Resources2.StringTable.GetString(248)
                    Return Resources2.StringTable.GetString(1632)

                Case Resources2.StringTable.GetString(252)
                    Return Resources2.StringTable.GetString(1636)

                Case Resources2.StringTable.GetString(256)
                    Return Resources2.StringTable.GetString(1640)

                Case Resources2.StringTable.GetString(260)
                    Return Resources2.StringTable.GetString(1644)

                Case Resources2.StringTable.GetString(264)
                    Return Resources2.StringTable.GetString(1648)

                Case Resources2.StringTable.GetString(268)
                    Return Resources2.StringTable.GetString(1652)

                Case Resources2.StringTable.GetString(272)
                    Return Resources2.StringTable.GetString(1656)

                Case Resources2.StringTable.GetString(276)
                    Return Resources2.StringTable.GetString(1660)

                Case Resources2.StringTable.GetString(280)
                    Return Resources2.StringTable.GetString(1664)

                Case Resources2.StringTable.GetString(284)
                    Return Resources2.StringTable.GetString(1668)

                Case Resources2.StringTable.GetString(296)
                    Return Resources2.StringTable.GetString(1672)

                Case Resources2.StringTable.GetString(300)
                    Return Resources2.StringTable.GetString(1676)

                ' Key 68 is listed well after key 72, although both return 1548.
                Case Resources2.StringTable.GetString(68)
                    Return Resources2.StringTable.GetString(1548)

                Case Resources2.StringTable.GetString(304)
                    Return Resources2.StringTable.GetString(1680)

                Case Resources2.StringTable.GetString(308)
                    Return Resources2.StringTable.GetString(1684)

                Case Resources2.StringTable.GetString(312)
                    Return Resources2.StringTable.GetString(1688)

                Case Resources2.StringTable.GetString(316)
                    Return Resources2.StringTable.GetString(1692)

                ' Key index 1696 lies outside the step-by-four sequence of its neighbours, as do
                ' 1792, 1944, 2008, 2064 and 17360 below. Each is still compared exactly like any
                ' other key.
                Case Resources2.StringTable.GetString(1696)
                    Return Resources2.StringTable.GetString(1700)

                Case Resources2.StringTable.GetString(320)
                    Return Resources2.StringTable.GetString(1708)

                ' Key 292 and key 1944 further down both return 1712.
                Case Resources2.StringTable.GetString(292)
                    Return Resources2.StringTable.GetString(1712)

                Case Resources2.StringTable.GetString(324)
                    Return Resources2.StringTable.GetString(1716)

                Case Resources2.StringTable.GetString(328)
                    Return Resources2.StringTable.GetString(1720)

                Case Resources2.StringTable.GetString(332)
                    Return Resources2.StringTable.GetString(1724)

                Case Resources2.StringTable.GetString(336)
                    Return Resources2.StringTable.GetString(1728)

                Case Resources2.StringTable.GetString(340)
                    Return Resources2.StringTable.GetString(1732)

                Case Resources2.StringTable.GetString(344)
                    Return Resources2.StringTable.GetString(1736)

                Case Resources2.StringTable.GetString(348)
                    Return Resources2.StringTable.GetString(1740)

                Case Resources2.StringTable.GetString(352)
                    Return Resources2.StringTable.GetString(1744)

                Case Resources2.StringTable.GetString(356)
                    Return Resources2.StringTable.GetString(1748)

                Case Resources2.StringTable.GetString(360)
                    Return Resources2.StringTable.GetString(1752)

                ' Key 364 returns 1756, the same entry that key 488 returns later in the list.
                Case Resources2.StringTable.GetString(364)
                    Return Resources2.StringTable.GetString(1756)

                Case Resources2.StringTable.GetString(368)
                    Return Resources2.StringTable.GetString(1760)

                Case Resources2.StringTable.GetString(372)
                    Return Resources2.StringTable.GetString(1764)

                Case Resources2.StringTable.GetString(376)
                    Return Resources2.StringTable.GetString(1768)

                Case Resources2.StringTable.GetString(380)
                    Return Resources2.StringTable.GetString(1772)

                Case Resources2.StringTable.GetString(384)
                    Return Resources2.StringTable.GetString(1776)

                Case Resources2.StringTable.GetString(388)
                    Return Resources2.StringTable.GetString(1780)

                Case Resources2.StringTable.GetString(392)
                    Return Resources2.StringTable.GetString(1784)

                Case Resources2.StringTable.GetString(396)
                    Return Resources2.StringTable.GetString(1788)

                Case Resources2.StringTable.GetString(1792)
                    Return Resources2.StringTable.GetString(1796)

                Case Resources2.StringTable.GetString(400)
                    Return Resources2.StringTable.GetString(1800)

                ' Key 404 returns the same entry as key 64 near the top. Because key 64 is tested
                ' first, it wins if both indexes hold the same string.
                Case Resources2.StringTable.GetString(404)
                    Return Resources2.StringTable.GetString(1804)

                Case Resources2.StringTable.GetString(408)
                    Return Resources2.StringTable.GetString(728)

                Case Resources2.StringTable.GetString(412)
                    Return Resources2.StringTable.GetString(732)

                Case Resources2.StringTable.GetString(416)
                    Return Resources2.StringTable.GetString(1824)

                ' This is the only branch that returns a literal instead of a table entry. It
                ' returns an empty string, so callers cannot treat an empty result as "not found";
                ' unmatched extensions receive the 1904 entry instead.
                Case Resources2.StringTable.GetString(152)
                    Return ""

                ' This single Case has three alternatives. The keys at 420, 424 and 432 are
                ' fetched and compared in that order, stopping at the first equal one. Key 428,
                ' two branches down, returns the same entry 732 in its own Case.
                Case Resources2.StringTable.GetString(420), Resources2.StringTable.GetString(424), Resources2.StringTable.GetString(432)
                    Return Resources2.StringTable.GetString(732)

                Case Resources2.StringTable.GetString(436)
                    Return Resources2.StringTable.GetString(1824)

                Case Resources2.StringTable.GetString(428)
                    Return Resources2.StringTable.GetString(732)

                Case Resources2.StringTable.GetString(184)
                    Return Resources2.StringTable.GetString(752)

                Case Resources2.StringTable.GetString(176)
                    Return Resources2.StringTable.GetString(1824)

                Case Resources2.StringTable.GetString(172)
                    Return Resources2.StringTable.GetString(736)

                ' Keys 440, 444 and 148 all return 740, each from a separate Case line.
                Case Resources2.StringTable.GetString(440)
                    Return Resources2.StringTable.GetString(740)

                Case Resources2.StringTable.GetString(444)
                    Return Resources2.StringTable.GetString(740)

                Case Resources2.StringTable.GetString(148)
                    Return Resources2.StringTable.GetString(740)

                ' Keys 128 down to 92 descend by four while their results ascend from 1832 to
                ' 1868. Their listed order affects the result only if two of those keys hold equal
                ' strings.
                Case Resources2.StringTable.GetString(128)
                    Return Resources2.StringTable.GetString(1832)

                Case Resources2.StringTable.GetString(124)
                    Return Resources2.StringTable.GetString(1836)

                Case Resources2.StringTable.GetString(120)
                    Return Resources2.StringTable.GetString(1840)

                Case Resources2.StringTable.GetString(116)
                    Return Resources2.StringTable.GetString(1844)

                Case Resources2.StringTable.GetString(112)
                    Return Resources2.StringTable.GetString(1848)

                Case Resources2.StringTable.GetString(108)
                    Return Resources2.StringTable.GetString(1852)

                Case Resources2.StringTable.GetString(104)
                    Return Resources2.StringTable.GetString(1856)

                Case Resources2.StringTable.GetString(100)
                    Return Resources2.StringTable.GetString(1860)

                Case Resources2.StringTable.GetString(96)
                    Return Resources2.StringTable.GetString(1864)

                Case Resources2.StringTable.GetString(92)
                    Return Resources2.StringTable.GetString(1868)

                Case Resources2.StringTable.GetString(460)
                    Return Resources2.StringTable.GetString(1872)

                Case Resources2.StringTable.GetString(456)
                    Return Resources2.StringTable.GetString(1876)

                Case Resources2.StringTable.GetString(452)
                    Return Resources2.StringTable.GetString(1880)

                ' Key 88 returns index 12552, which no other branch uses.
                Case Resources2.StringTable.GetString(88)
                    Return Resources2.StringTable.GetString(12552)

                Case Resources2.StringTable.GetString(84)
                    Return Resources2.StringTable.GetString(1888)

                Case Resources2.StringTable.GetString(80)
                    Return Resources2.StringTable.GetString(1892)

                Case Resources2.StringTable.GetString(76)
                    Return Resources2.StringTable.GetString(1612)

                ' Key 488 returns 1756, the same entry as key 364 above.
                Case Resources2.StringTable.GetString(488)
                    Return Resources2.StringTable.GetString(1756)

                Case Resources2.StringTable.GetString(52)
                    Return Resources2.StringTable.GetString(1540)

                Case Resources2.StringTable.GetString(60)
                    Return Resources2.StringTable.GetString(744)

                Case Resources2.StringTable.GetString(472)
                    Return Resources2.StringTable.GetString(1908)

                Case Resources2.StringTable.GetString(476)
                    Return Resources2.StringTable.GetString(1912)

                Case Resources2.StringTable.GetString(480)
                    Return Resources2.StringTable.GetString(1916)

                Case Resources2.StringTable.GetString(484)
                    Return Resources2.StringTable.GetString(1920)

                Case Resources2.StringTable.GetString(468)
                    Return Resources2.StringTable.GetString(1924)

                Case Resources2.StringTable.GetString(464)
                    Return Resources2.StringTable.GetString(1928)

                Case Resources2.StringTable.GetString(512)
                    Return Resources2.StringTable.GetString(1940)

                ' Keys 500 and 492 share 1932, and keys 496 and 504 share 1936. The two pairs are
                ' interleaved rather than grouped.
                Case Resources2.StringTable.GetString(500)
                    Return Resources2.StringTable.GetString(1932)

                Case Resources2.StringTable.GetString(492)
                    Return Resources2.StringTable.GetString(1932)

                Case Resources2.StringTable.GetString(496)
                    Return Resources2.StringTable.GetString(1936)

                Case Resources2.StringTable.GetString(504)
                    Return Resources2.StringTable.GetString(1936)

                ' Key 288 returns 1704. The next key, 1944, returns 1712, the same entry as key
                ' 292.
                Case Resources2.StringTable.GetString(288)
                    Return Resources2.StringTable.GetString(1704)

                Case Resources2.StringTable.GetString(1944)
                    Return Resources2.StringTable.GetString(1712)

                Case Resources2.StringTable.GetString(448)
                    Return Resources2.StringTable.GetString(1828)

                ' Keys 548 to 620 mostly take one result each, stepping by four from 1948 to 2032.
                ' The interruptions are index 17360, which returns 1976, and index 2008, which
                ' returns 1928.
                Case Resources2.StringTable.GetString(548)
                    Return Resources2.StringTable.GetString(1948)

                Case Resources2.StringTable.GetString(552)
                    Return Resources2.StringTable.GetString(1952)

                Case Resources2.StringTable.GetString(560)
                    Return Resources2.StringTable.GetString(1956)

                Case Resources2.StringTable.GetString(564)
                    Return Resources2.StringTable.GetString(1960)

                Case Resources2.StringTable.GetString(524)
                    Return Resources2.StringTable.GetString(1964)

                Case Resources2.StringTable.GetString(568)
                    Return Resources2.StringTable.GetString(1968)

                Case Resources2.StringTable.GetString(17360)
                    Return Resources2.StringTable.GetString(1976)

                Case Resources2.StringTable.GetString(572)
                    Return Resources2.StringTable.GetString(1980)

                Case Resources2.StringTable.GetString(576)
                    Return Resources2.StringTable.GetString(1984)

                Case Resources2.StringTable.GetString(580)
                    Return Resources2.StringTable.GetString(1988)

                Case Resources2.StringTable.GetString(584)
                    Return Resources2.StringTable.GetString(1992)

                Case Resources2.StringTable.GetString(588)
                    Return Resources2.StringTable.GetString(1996)

                Case Resources2.StringTable.GetString(592)
                    Return Resources2.StringTable.GetString(2000)

                Case Resources2.StringTable.GetString(596)
                    Return Resources2.StringTable.GetString(2004)

                ' Key 2008 returns 1928, the same entry as key 464.
                Case Resources2.StringTable.GetString(2008)
                    Return Resources2.StringTable.GetString(1928)

                Case Resources2.StringTable.GetString(600)
                    Return Resources2.StringTable.GetString(2012)

                Case Resources2.StringTable.GetString(604)
                    Return Resources2.StringTable.GetString(2016)

                Case Resources2.StringTable.GetString(608)
                    Return Resources2.StringTable.GetString(2020)

                Case Resources2.StringTable.GetString(612)
                    Return Resources2.StringTable.GetString(2024)

                Case Resources2.StringTable.GetString(616)
                    Return Resources2.StringTable.GetString(2028)

                Case Resources2.StringTable.GetString(620)
                    Return Resources2.StringTable.GetString(2032)

                Case Resources2.StringTable.GetString(544)
                    Return Resources2.StringTable.GetString(2036)

                Case Resources2.StringTable.GetString(540)
                    Return Resources2.StringTable.GetString(2040)

                Case Resources2.StringTable.GetString(536)
                    Return Resources2.StringTable.GetString(2044)

                Case Resources2.StringTable.GetString(532)
                    Return Resources2.StringTable.GetString(2048)

                Case Resources2.StringTable.GetString(528)
                    Return Resources2.StringTable.GetString(2052)

                ' Keys 520 and 516 return 1956 like key 560 above, so three keys share that entry.
                Case Resources2.StringTable.GetString(520)
                    Return Resources2.StringTable.GetString(1956)

                Case Resources2.StringTable.GetString(516)
                    Return Resources2.StringTable.GetString(1956)

                ' Key and result use the same index, 660. When this branch is taken, the returned
                ' value is the matched key string, fetched from the table a second time.
                Case Resources2.StringTable.GetString(660)
                    Return Resources2.StringTable.GetString(660)

                ' From here down to key 640, six consecutive keys return 1608, the same entry that
                ' key 228 uses near the top.
                Case Resources2.StringTable.GetString(656)
                    Return Resources2.StringTable.GetString(1608)

                Case Resources2.StringTable.GetString(652)
                    Return Resources2.StringTable.GetString(1608)

                Case Resources2.StringTable.GetString(636)
                    Return Resources2.StringTable.GetString(1608)

                Case Resources2.StringTable.GetString(648)
                    Return Resources2.StringTable.GetString(1608)

                Case Resources2.StringTable.GetString(644)
                    Return Resources2.StringTable.GetString(1608)

                Case Resources2.StringTable.GetString(640)
                    Return Resources2.StringTable.GetString(1608)

                ' Keys 632 and 624 return 2056, while key 628 between them returns 2060.
                Case Resources2.StringTable.GetString(632)
                    Return Resources2.StringTable.GetString(2056)

                Case Resources2.StringTable.GetString(628)
                    Return Resources2.StringTable.GetString(2060)

                Case Resources2.StringTable.GetString(624)
                    Return Resources2.StringTable.GetString(2056)

                ' Keys in this block reuse a few results: 2076 for 724 and 720; 2084 for 716, 688,
                ' 684, 680 and 676; 2088 for 712 and 668; and 2092 for 708 and 672.
                Case Resources2.StringTable.GetString(724)
                    Return Resources2.StringTable.GetString(2076)

                Case Resources2.StringTable.GetString(720)
                    Return Resources2.StringTable.GetString(2076)

                Case Resources2.StringTable.GetString(692)
                    Return Resources2.StringTable.GetString(2080)

                Case Resources2.StringTable.GetString(716)
                    Return Resources2.StringTable.GetString(2084)

                Case Resources2.StringTable.GetString(712)
                    Return Resources2.StringTable.GetString(2088)

                Case Resources2.StringTable.GetString(708)
                    Return Resources2.StringTable.GetString(2092)

                Case Resources2.StringTable.GetString(704)
                    Return Resources2.StringTable.GetString(2096)

                Case Resources2.StringTable.GetString(700)
                    Return Resources2.StringTable.GetString(2100)

                Case Resources2.StringTable.GetString(696)
                    Return Resources2.StringTable.GetString(2104)

                ' Keys 688, 684, 680 and 676 repeat the 2084 result of key 716, so a change to
                ' index 2084 affects five keys at once.
                Case Resources2.StringTable.GetString(688)
                    Return Resources2.StringTable.GetString(2084)

                Case Resources2.StringTable.GetString(684)
                    Return Resources2.StringTable.GetString(2084)

                Case Resources2.StringTable.GetString(680)
                    Return Resources2.StringTable.GetString(2084)

                Case Resources2.StringTable.GetString(676)
                    Return Resources2.StringTable.GetString(2084)

                ' Key 668 returns the same entry as key 712, and key 672 below returns the same
                ' entry as key 708.
                Case Resources2.StringTable.GetString(668)
                    Return Resources2.StringTable.GetString(2088)

                Case Resources2.StringTable.GetString(672)
                    Return Resources2.StringTable.GetString(2092)

                ' This is the last key drawn from the table. Anything not matched by now goes on
                ' to the secondary lookup below.
                Case Resources2.StringTable.GetString(2064)
                    Return Resources2.StringTable.GetString(2068)

                ' Select Case compares this value with extension for equality, not for truth. The
                ' branch is therefore taken only when the value MatchExtension returns compares
                ' equal to the extension string. It is evaluated only after every table key above
                ' has failed, so the table entries always take priority over the secondary lookup.
                Case Fallback.ExtensionFallback.MatchExtension(extension)
                    ' The secondary lookup is asked for the result separately from the match test
                    ' above. That makes two calls with the same extension whenever this branch is
                    ' taken.
                    Return Fallback.ExtensionFallback.GetMimeType(extension)

                ' This default covers every extension that neither a table key nor the secondary
                ' lookup matched, including extensions passed with different casing or extra
                ' characters.
                Case Else
                    Return Resources2.StringTable.GetString(1904)

            End Select

        End Function

    End Class
End Namespace
