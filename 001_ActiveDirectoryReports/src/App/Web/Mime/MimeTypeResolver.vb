Namespace App.Web.Mime
    ''' <summary>
    ''' Resolves one extension string to a content type. Every key and every result except one comes
    ''' from the shared string table, so the mapping can only be read by looking up those entries.
    ''' </summary>
    Public Class MimeTypeResolver

        ''' <summary>
        ''' No return type is declared, so this returns Object. Callers get a String only through
        ''' conversion. The result can be a table entry, the empty string, or whatever the secondary
        ''' lookup returns.
        ''' </summary>
        Function GetMimeType(e As String)

            ' Case expressions are evaluated top to bottom and the first match wins. If two table
            ' entries ever hold the same text, only the earlier case takes effect. Moving a case
            ' can therefore change results.
            Select Case e

                ' Several keys share one result, for example entry 1824 is returned by five
                ' different keys. Changing the text of a shared result entry changes every key
                ' that points to it.
                Case Resources2.StringTable.S2yn7sPkMf(168)
                    Return Resources2.StringTable.S2yn7sPkMf(1824)

                Case Resources2.StringTable.S2yn7sPkMf(164)
                    Return Resources2.StringTable.S2yn7sPkMf(1824)

                Case Resources2.StringTable.S2yn7sPkMf(56)
                    Return Resources2.StringTable.S2yn7sPkMf(1544)

                Case Resources2.StringTable.S2yn7sPkMf(64)
                    Return Resources2.StringTable.S2yn7sPkMf(1804)

                Case Resources2.StringTable.S2yn7sPkMf(72)
                    Return Resources2.StringTable.S2yn7sPkMf(1548)

                Case Resources2.StringTable.S2yn7sPkMf(132)
                    Return Resources2.StringTable.S2yn7sPkMf(1552)

                Case Resources2.StringTable.S2yn7sPkMf(136)
                    Return Resources2.StringTable.S2yn7sPkMf(1556)

                Case Resources2.StringTable.S2yn7sPkMf(140)
                    Return Resources2.StringTable.S2yn7sPkMf(1560)

                Case Resources2.StringTable.S2yn7sPkMf(144)
                    Return Resources2.StringTable.S2yn7sPkMf(1564)

                Case Resources2.StringTable.S2yn7sPkMf(156)
                    ' Keys 156 and 160 both return entry 17356.
                    Return Resources2.StringTable.S2yn7sPkMf(17356)

                Case Resources2.StringTable.S2yn7sPkMf(160)
                    Return Resources2.StringTable.S2yn7sPkMf(17356)

                Case Resources2.StringTable.S2yn7sPkMf(180)
                    Return Resources2.StringTable.S2yn7sPkMf(748)

                Case Resources2.StringTable.S2yn7sPkMf(188)
                    Return Resources2.StringTable.S2yn7sPkMf(1572)

                Case Resources2.StringTable.S2yn7sPkMf(192)
                    Return Resources2.StringTable.S2yn7sPkMf(1576)

                Case Resources2.StringTable.S2yn7sPkMf(196)
                    Return Resources2.StringTable.S2yn7sPkMf(1456)

                Case Resources2.StringTable.S2yn7sPkMf(200)
                    Return Resources2.StringTable.S2yn7sPkMf(1580)

                Case Resources2.StringTable.S2yn7sPkMf(204)
                    Return Resources2.StringTable.S2yn7sPkMf(1584)

                Case Resources2.StringTable.S2yn7sPkMf(208)
                    Return Resources2.StringTable.S2yn7sPkMf(1588)

                Case Resources2.StringTable.S2yn7sPkMf(212)
                    Return Resources2.StringTable.S2yn7sPkMf(1592)

                Case Resources2.StringTable.S2yn7sPkMf(216)
                    Return Resources2.StringTable.S2yn7sPkMf(1596)

                Case Resources2.StringTable.S2yn7sPkMf(220)
                    Return Resources2.StringTable.S2yn7sPkMf(1600)

                Case Resources2.StringTable.S2yn7sPkMf(224)
                    Return Resources2.StringTable.S2yn7sPkMf(1604)

                Case Resources2.StringTable.S2yn7sPkMf(228)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                Case Resources2.StringTable.S2yn7sPkMf(232)
                    Return Resources2.StringTable.S2yn7sPkMf(1616)

                Case Resources2.StringTable.S2yn7sPkMf(236)
                    Return Resources2.StringTable.S2yn7sPkMf(1620)

                Case Resources2.StringTable.S2yn7sPkMf(240)
                    Return Resources2.StringTable.S2yn7sPkMf(1624)

                Case Resources2.StringTable.S2yn7sPkMf(244)
                    Return Resources2.StringTable.S2yn7sPkMf(1628)

                Case Resources2.StringTable.S2yn7sPkMf(248)
                    Return Resources2.StringTable.S2yn7sPkMf(1632)

                Case Resources2.StringTable.S2yn7sPkMf(252)
                    Return Resources2.StringTable.S2yn7sPkMf(1636)

                Case Resources2.StringTable.S2yn7sPkMf(256)
                    Return Resources2.StringTable.S2yn7sPkMf(1640)

                Case Resources2.StringTable.S2yn7sPkMf(260)
                    Return Resources2.StringTable.S2yn7sPkMf(1644)

                Case Resources2.StringTable.S2yn7sPkMf(264)
                    Return Resources2.StringTable.S2yn7sPkMf(1648)

                Case Resources2.StringTable.S2yn7sPkMf(268)
                    Return Resources2.StringTable.S2yn7sPkMf(1652)

                Case Resources2.StringTable.S2yn7sPkMf(272)
                    Return Resources2.StringTable.S2yn7sPkMf(1656)

                Case Resources2.StringTable.S2yn7sPkMf(276)
                    Return Resources2.StringTable.S2yn7sPkMf(1660)

                Case Resources2.StringTable.S2yn7sPkMf(280)
                    Return Resources2.StringTable.S2yn7sPkMf(1664)

                Case Resources2.StringTable.S2yn7sPkMf(284)
                    Return Resources2.StringTable.S2yn7sPkMf(1668)

                Case Resources2.StringTable.S2yn7sPkMf(296)
                    Return Resources2.StringTable.S2yn7sPkMf(1672)

                Case Resources2.StringTable.S2yn7sPkMf(300)
                    Return Resources2.StringTable.S2yn7sPkMf(1676)

                ' This key returns entry 1548, the same result as key 72 further up. The two stay
                ' linked only as long as both cases point at the same index.
                Case Resources2.StringTable.S2yn7sPkMf(68)
                    Return Resources2.StringTable.S2yn7sPkMf(1548)

                Case Resources2.StringTable.S2yn7sPkMf(304)
                    Return Resources2.StringTable.S2yn7sPkMf(1680)

                Case Resources2.StringTable.S2yn7sPkMf(308)
                    Return Resources2.StringTable.S2yn7sPkMf(1684)

                Case Resources2.StringTable.S2yn7sPkMf(312)
                    Return Resources2.StringTable.S2yn7sPkMf(1688)

                Case Resources2.StringTable.S2yn7sPkMf(316)
                    Return Resources2.StringTable.S2yn7sPkMf(1692)

                ' This key and keys 1792, 1944, 2008, 2064 and 17360 sit outside the run of small,
                ' evenly spaced indexes used by most other keys. They can only be identified by
                ' reading the table.
                Case Resources2.StringTable.S2yn7sPkMf(1696)
                    Return Resources2.StringTable.S2yn7sPkMf(1700)

                Case Resources2.StringTable.S2yn7sPkMf(320)
                    Return Resources2.StringTable.S2yn7sPkMf(1708)

                Case Resources2.StringTable.S2yn7sPkMf(292)
                    Return Resources2.StringTable.S2yn7sPkMf(1712)

                Case Resources2.StringTable.S2yn7sPkMf(324)
                    Return Resources2.StringTable.S2yn7sPkMf(1716)

                Case Resources2.StringTable.S2yn7sPkMf(328)
                    Return Resources2.StringTable.S2yn7sPkMf(1720)

                Case Resources2.StringTable.S2yn7sPkMf(332)
                    Return Resources2.StringTable.S2yn7sPkMf(1724)

                Case Resources2.StringTable.S2yn7sPkMf(336)
                    Return Resources2.StringTable.S2yn7sPkMf(1728)

                Case Resources2.StringTable.S2yn7sPkMf(340)
                    Return Resources2.StringTable.S2yn7sPkMf(1732)

                Case Resources2.StringTable.S2yn7sPkMf(344)
                    Return Resources2.StringTable.S2yn7sPkMf(1736)

                Case Resources2.StringTable.S2yn7sPkMf(348)
                    Return Resources2.StringTable.S2yn7sPkMf(1740)

                Case Resources2.StringTable.S2yn7sPkMf(352)
                    Return Resources2.StringTable.S2yn7sPkMf(1744)

                Case Resources2.StringTable.S2yn7sPkMf(356)
                    Return Resources2.StringTable.S2yn7sPkMf(1748)

                Case Resources2.StringTable.S2yn7sPkMf(360)
                    Return Resources2.StringTable.S2yn7sPkMf(1752)

                Case Resources2.StringTable.S2yn7sPkMf(364)
                    Return Resources2.StringTable.S2yn7sPkMf(1756)

                Case Resources2.StringTable.S2yn7sPkMf(368)
                    Return Resources2.StringTable.S2yn7sPkMf(1760)

                Case Resources2.StringTable.S2yn7sPkMf(372)
                    Return Resources2.StringTable.S2yn7sPkMf(1764)

                Case Resources2.StringTable.S2yn7sPkMf(376)
                    Return Resources2.StringTable.S2yn7sPkMf(1768)

                Case Resources2.StringTable.S2yn7sPkMf(380)
                    Return Resources2.StringTable.S2yn7sPkMf(1772)

                Case Resources2.StringTable.S2yn7sPkMf(384)
                    Return Resources2.StringTable.S2yn7sPkMf(1776)

                Case Resources2.StringTable.S2yn7sPkMf(388)
                    Return Resources2.StringTable.S2yn7sPkMf(1780)

                Case Resources2.StringTable.S2yn7sPkMf(392)
                    Return Resources2.StringTable.S2yn7sPkMf(1784)

                Case Resources2.StringTable.S2yn7sPkMf(396)
                    Return Resources2.StringTable.S2yn7sPkMf(1788)

                Case Resources2.StringTable.S2yn7sPkMf(1792)
                    Return Resources2.StringTable.S2yn7sPkMf(1796)

                Case Resources2.StringTable.S2yn7sPkMf(400)
                    Return Resources2.StringTable.S2yn7sPkMf(1800)

                Case Resources2.StringTable.S2yn7sPkMf(404)
                    Return Resources2.StringTable.S2yn7sPkMf(1804)

                Case Resources2.StringTable.S2yn7sPkMf(408)
                    Return Resources2.StringTable.S2yn7sPkMf(728)

                Case Resources2.StringTable.S2yn7sPkMf(412)
                    Return Resources2.StringTable.S2yn7sPkMf(732)

                Case Resources2.StringTable.S2yn7sPkMf(416)
                    Return Resources2.StringTable.S2yn7sPkMf(1824)

                Case Resources2.StringTable.S2yn7sPkMf(152)
                    ' This is the only branch that returns a literal instead of a table entry.
                    ' Callers must accept an empty content type as a valid result, not treat it as
                    ' a failure.
                    Return ""

                ' Three keys share one case and all return entry 732. Keys 412 and 428 also return
                ' 732 through their own cases, so five keys lead to the same result.
                Case Resources2.StringTable.S2yn7sPkMf(420), Resources2.StringTable.S2yn7sPkMf(424), Resources2.StringTable.S2yn7sPkMf(432)
                    Return Resources2.StringTable.S2yn7sPkMf(732)

                Case Resources2.StringTable.S2yn7sPkMf(436)
                    Return Resources2.StringTable.S2yn7sPkMf(1824)

                Case Resources2.StringTable.S2yn7sPkMf(428)
                    Return Resources2.StringTable.S2yn7sPkMf(732)

                Case Resources2.StringTable.S2yn7sPkMf(184)
                    Return Resources2.StringTable.S2yn7sPkMf(752)

                Case Resources2.StringTable.S2yn7sPkMf(176)
                    Return Resources2.StringTable.S2yn7sPkMf(1824)

                Case Resources2.StringTable.S2yn7sPkMf(172)
                    Return Resources2.StringTable.S2yn7sPkMf(736)

                ' Keys 440, 444 and 148 all return entry 740.
                Case Resources2.StringTable.S2yn7sPkMf(440)
                    Return Resources2.StringTable.S2yn7sPkMf(740)

                Case Resources2.StringTable.S2yn7sPkMf(444)
                    Return Resources2.StringTable.S2yn7sPkMf(740)

                Case Resources2.StringTable.S2yn7sPkMf(148)
                    Return Resources2.StringTable.S2yn7sPkMf(740)

                Case Resources2.StringTable.S2yn7sPkMf(128)
                    Return Resources2.StringTable.S2yn7sPkMf(1832)

                Case Resources2.StringTable.S2yn7sPkMf(124)
                    Return Resources2.StringTable.S2yn7sPkMf(1836)

                Case Resources2.StringTable.S2yn7sPkMf(120)
                    Return Resources2.StringTable.S2yn7sPkMf(1840)

                Case Resources2.StringTable.S2yn7sPkMf(116)
                    Return Resources2.StringTable.S2yn7sPkMf(1844)

                Case Resources2.StringTable.S2yn7sPkMf(112)
                    Return Resources2.StringTable.S2yn7sPkMf(1848)

                Case Resources2.StringTable.S2yn7sPkMf(108)
                    Return Resources2.StringTable.S2yn7sPkMf(1852)

                Case Resources2.StringTable.S2yn7sPkMf(104)
                    Return Resources2.StringTable.S2yn7sPkMf(1856)

                Case Resources2.StringTable.S2yn7sPkMf(100)
                    Return Resources2.StringTable.S2yn7sPkMf(1860)

                Case Resources2.StringTable.S2yn7sPkMf(96)
                    Return Resources2.StringTable.S2yn7sPkMf(1864)

                Case Resources2.StringTable.S2yn7sPkMf(92)
                    Return Resources2.StringTable.S2yn7sPkMf(1868)

                Case Resources2.StringTable.S2yn7sPkMf(460)
                    Return Resources2.StringTable.S2yn7sPkMf(1872)

                Case Resources2.StringTable.S2yn7sPkMf(456)
                    Return Resources2.StringTable.S2yn7sPkMf(1876)

                Case Resources2.StringTable.S2yn7sPkMf(452)
                    Return Resources2.StringTable.S2yn7sPkMf(1880)

                Case Resources2.StringTable.S2yn7sPkMf(88)
                    Return Resources2.StringTable.S2yn7sPkMf(12552)

                Case Resources2.StringTable.S2yn7sPkMf(84)
                    Return Resources2.StringTable.S2yn7sPkMf(1888)

                Case Resources2.StringTable.S2yn7sPkMf(80)
                    Return Resources2.StringTable.S2yn7sPkMf(1892)

                Case Resources2.StringTable.S2yn7sPkMf(76)
                    Return Resources2.StringTable.S2yn7sPkMf(1612)

                Case Resources2.StringTable.S2yn7sPkMf(488)
                    Return Resources2.StringTable.S2yn7sPkMf(1756)

                Case Resources2.StringTable.S2yn7sPkMf(52)
                    Return Resources2.StringTable.S2yn7sPkMf(1540)

                Case Resources2.StringTable.S2yn7sPkMf(60)
                    Return Resources2.StringTable.S2yn7sPkMf(744)

                Case Resources2.StringTable.S2yn7sPkMf(472)
                    Return Resources2.StringTable.S2yn7sPkMf(1908)

                Case Resources2.StringTable.S2yn7sPkMf(476)
                    Return Resources2.StringTable.S2yn7sPkMf(1912)

                Case Resources2.StringTable.S2yn7sPkMf(480)
                    Return Resources2.StringTable.S2yn7sPkMf(1916)

                Case Resources2.StringTable.S2yn7sPkMf(484)
                    Return Resources2.StringTable.S2yn7sPkMf(1920)

                Case Resources2.StringTable.S2yn7sPkMf(468)
                    Return Resources2.StringTable.S2yn7sPkMf(1924)

                Case Resources2.StringTable.S2yn7sPkMf(464)
                    Return Resources2.StringTable.S2yn7sPkMf(1928)

                Case Resources2.StringTable.S2yn7sPkMf(512)
                    Return Resources2.StringTable.S2yn7sPkMf(1940)

                ' Keys 500 and 492 both return entry 1932, and keys 496 and 504 both return entry
                ' 1936.
                Case Resources2.StringTable.S2yn7sPkMf(500)
                    Return Resources2.StringTable.S2yn7sPkMf(1932)

                Case Resources2.StringTable.S2yn7sPkMf(492)
                    Return Resources2.StringTable.S2yn7sPkMf(1932)

                Case Resources2.StringTable.S2yn7sPkMf(496)
                    Return Resources2.StringTable.S2yn7sPkMf(1936)

                Case Resources2.StringTable.S2yn7sPkMf(504)
                    Return Resources2.StringTable.S2yn7sPkMf(1936)

                Case Resources2.StringTable.S2yn7sPkMf(288)
                    Return Resources2.StringTable.S2yn7sPkMf(1704)

                ' This key returns entry 1712, the same result as key 292. Those two stay aligned
                ' only while both point at that index.
                Case Resources2.StringTable.S2yn7sPkMf(1944)
                    Return Resources2.StringTable.S2yn7sPkMf(1712)

                Case Resources2.StringTable.S2yn7sPkMf(448)
                    Return Resources2.StringTable.S2yn7sPkMf(1828)

                Case Resources2.StringTable.S2yn7sPkMf(548)
                    Return Resources2.StringTable.S2yn7sPkMf(1948)

                Case Resources2.StringTable.S2yn7sPkMf(552)
                    Return Resources2.StringTable.S2yn7sPkMf(1952)

                Case Resources2.StringTable.S2yn7sPkMf(560)
                    Return Resources2.StringTable.S2yn7sPkMf(1956)

                Case Resources2.StringTable.S2yn7sPkMf(564)
                    Return Resources2.StringTable.S2yn7sPkMf(1960)

                Case Resources2.StringTable.S2yn7sPkMf(524)
                    Return Resources2.StringTable.S2yn7sPkMf(1964)

                Case Resources2.StringTable.S2yn7sPkMf(568)
                    Return Resources2.StringTable.S2yn7sPkMf(1968)

                Case Resources2.StringTable.S2yn7sPkMf(17360)
                    Return Resources2.StringTable.S2yn7sPkMf(1976)

                Case Resources2.StringTable.S2yn7sPkMf(572)
                    Return Resources2.StringTable.S2yn7sPkMf(1980)

                Case Resources2.StringTable.S2yn7sPkMf(576)
                    Return Resources2.StringTable.S2yn7sPkMf(1984)

                Case Resources2.StringTable.S2yn7sPkMf(580)
                    Return Resources2.StringTable.S2yn7sPkMf(1988)

                Case Resources2.StringTable.S2yn7sPkMf(584)
                    Return Resources2.StringTable.S2yn7sPkMf(1992)

                Case Resources2.StringTable.S2yn7sPkMf(588)
                    Return Resources2.StringTable.S2yn7sPkMf(1996)

                Case Resources2.StringTable.S2yn7sPkMf(592)
                    Return Resources2.StringTable.S2yn7sPkMf(2000)

                Case Resources2.StringTable.S2yn7sPkMf(596)
                    Return Resources2.StringTable.S2yn7sPkMf(2004)

                Case Resources2.StringTable.S2yn7sPkMf(2008)
                    ' This key returns entry 1928, the same result as key 464.
                    Return Resources2.StringTable.S2yn7sPkMf(1928)

                Case Resources2.StringTable.S2yn7sPkMf(600)
                    Return Resources2.StringTable.S2yn7sPkMf(2012)

                Case Resources2.StringTable.S2yn7sPkMf(604)
                    Return Resources2.StringTable.S2yn7sPkMf(2016)

                Case Resources2.StringTable.S2yn7sPkMf(608)
                    Return Resources2.StringTable.S2yn7sPkMf(2020)

                Case Resources2.StringTable.S2yn7sPkMf(612)
                    Return Resources2.StringTable.S2yn7sPkMf(2024)

                Case Resources2.StringTable.S2yn7sPkMf(616)
                    Return Resources2.StringTable.S2yn7sPkMf(2028)

                Case Resources2.StringTable.S2yn7sPkMf(620)
                    Return Resources2.StringTable.S2yn7sPkMf(2032)

                Case Resources2.StringTable.S2yn7sPkMf(544)
                    Return Resources2.StringTable.S2yn7sPkMf(2036)

                Case Resources2.StringTable.S2yn7sPkMf(540)
                    Return Resources2.StringTable.S2yn7sPkMf(2040)

                Case Resources2.StringTable.S2yn7sPkMf(536)
                    Return Resources2.StringTable.S2yn7sPkMf(2044)

                Case Resources2.StringTable.S2yn7sPkMf(532)
                    Return Resources2.StringTable.S2yn7sPkMf(2048)

                Case Resources2.StringTable.S2yn7sPkMf(528)
                    Return Resources2.StringTable.S2yn7sPkMf(2052)

                ' Keys 520 and 516 return entry 1956, the same result as key 560.
                Case Resources2.StringTable.S2yn7sPkMf(520)
                    Return Resources2.StringTable.S2yn7sPkMf(1956)

                Case Resources2.StringTable.S2yn7sPkMf(516)
                    Return Resources2.StringTable.S2yn7sPkMf(1956)

                Case Resources2.StringTable.S2yn7sPkMf(660)
                    ' Here the result is the same table entry as the key, so the extension text
                    ' itself is returned as the content type. Editing entry 660 changes both what
                    ' matches and what is returned.
                    Return Resources2.StringTable.S2yn7sPkMf(660)

                ' Keys 656, 652, 636, 648, 644 and 640 all return entry 1608, the same result as
                ' key 228. That is seven keys in all.
                Case Resources2.StringTable.S2yn7sPkMf(656)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                Case Resources2.StringTable.S2yn7sPkMf(652)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                Case Resources2.StringTable.S2yn7sPkMf(636)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                Case Resources2.StringTable.S2yn7sPkMf(648)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                Case Resources2.StringTable.S2yn7sPkMf(644)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                Case Resources2.StringTable.S2yn7sPkMf(640)
                    Return Resources2.StringTable.S2yn7sPkMf(1608)

                ' Keys 632 and 624 return entry 2056, while key 628, placed between them, returns
                ' entry 2060.
                Case Resources2.StringTable.S2yn7sPkMf(632)
                    Return Resources2.StringTable.S2yn7sPkMf(2056)

                Case Resources2.StringTable.S2yn7sPkMf(628)
                    Return Resources2.StringTable.S2yn7sPkMf(2060)

                Case Resources2.StringTable.S2yn7sPkMf(624)
                    Return Resources2.StringTable.S2yn7sPkMf(2056)

                ' Keys 724 and 720 return entry 2076. Keys 716, 688, 684, 680 and 676 all return
                ' entry 2084.
                Case Resources2.StringTable.S2yn7sPkMf(724)
                    Return Resources2.StringTable.S2yn7sPkMf(2076)

                Case Resources2.StringTable.S2yn7sPkMf(720)
                    Return Resources2.StringTable.S2yn7sPkMf(2076)

                Case Resources2.StringTable.S2yn7sPkMf(692)
                    Return Resources2.StringTable.S2yn7sPkMf(2080)

                Case Resources2.StringTable.S2yn7sPkMf(716)
                    Return Resources2.StringTable.S2yn7sPkMf(2084)

                Case Resources2.StringTable.S2yn7sPkMf(712)
                    Return Resources2.StringTable.S2yn7sPkMf(2088)

                Case Resources2.StringTable.S2yn7sPkMf(708)
                    Return Resources2.StringTable.S2yn7sPkMf(2092)

                Case Resources2.StringTable.S2yn7sPkMf(704)
                    Return Resources2.StringTable.S2yn7sPkMf(2096)

                Case Resources2.StringTable.S2yn7sPkMf(700)
                    Return Resources2.StringTable.S2yn7sPkMf(2100)

                Case Resources2.StringTable.S2yn7sPkMf(696)
                    Return Resources2.StringTable.S2yn7sPkMf(2104)

                Case Resources2.StringTable.S2yn7sPkMf(688)
                    Return Resources2.StringTable.S2yn7sPkMf(2084)

                Case Resources2.StringTable.S2yn7sPkMf(684)
                    Return Resources2.StringTable.S2yn7sPkMf(2084)

                Case Resources2.StringTable.S2yn7sPkMf(680)
                    Return Resources2.StringTable.S2yn7sPkMf(2084)

                Case Resources2.StringTable.S2yn7sPkMf(676)
                    Return Resources2.StringTable.S2yn7sPkMf(2084)

                ' Keys 668 and 712 both return entry 2088, and keys 672 and 708 both return entry
                ' 2092.
                Case Resources2.StringTable.S2yn7sPkMf(668)
                    Return Resources2.StringTable.S2yn7sPkMf(2088)

                Case Resources2.StringTable.S2yn7sPkMf(672)
                    Return Resources2.StringTable.S2yn7sPkMf(2092)

                Case Resources2.StringTable.S2yn7sPkMf(2064)
                    Return Resources2.StringTable.S2yn7sPkMf(2068)

                ' This case runs only after every fixed key above has failed to match. A fixed
                ' entry therefore always takes precedence over the secondary lookup for the same
                ' extension.
                Case Fallback.ExtensionFallback.QrsV1goumM(e)
                    ' The secondary lookup is asked for the result separately from the match test
                    ' above. That makes two calls with the same e whenever this branch is taken.
                    Return Fallback.ExtensionFallback.pYSVjqJcUV(e)

                Case Else
                    ' This is the default for anything neither list recognises. Note that it is
                    ' entry 1904, distinct from the empty string returned for key 152.
                    Return Resources2.StringTable.S2yn7sPkMf(1904)

            End Select

        End Function

    End Class
End Namespace
