' Translates a raw column or filter value into the label shown in its place. The value is usually
' a four-letter service code followed by a description. A single Select Case compares the input
' against string literals from top to bottom, and the first Case whose label equals the input
' supplies the result, so a label's earliest Case is the one that decides its output. Most
' branches drop the leading code and keep the description, some substitute a different or German
' label, blank placeholders become a single space, and a small set of codes map to an empty
' string. Input that matches no literal is offered to AddAllAttributesColumns before falling back
' to "Keine".
Namespace AlriTro
''' <summary>
''' The class holds no fields, so each call depends only on its argument and on the
''' AddAllAttributesColumns calls, and any instance gives the same answers. GetStrFilter is not
''' Shared, so a caller must still create an instance before calling it.
''' </summary>
Public Class StringFilter

    ''' <summary>
    ''' The return type is Object, but every literal branch yields a String, which reaches callers
    ''' boxed as Object and must be converted or cast. Matching is exact on the whole string under
    ''' the project's Option Compare setting (Binary, case-sensitive, unless changed). Spacing,
    ''' spelling, capitalisation and trailing blanks in colfilter must therefore agree with a label
    ''' for it to match.
    ''' </summary>
    Function GetStrFilter(colfilter As String) As Object

        ' Labels are tried in textual order and the first equal one returns at once. Inserting a
        ' new Case above an existing one with the same label changes which output that input gets.
        Select Case colfilter

            ' "abnormal" is rewritten to a status phrase rather than trimmed, and it is checked
            ' before any code-bearing label.
            Case "abnormal" : Return "Treatment unplanned"
            ' The commas make a list, so input equal to any one of the four values gives a single
            ' space rather than an empty string. This keeps blank or placeholder input apart from
            ' the codes near the end that map to "". VB string equality treats Nothing as equal to
            ' "", so a Nothing argument also lands here and yields " ".
            Case "(no value)", "nan", "N/A", "" : Return " "

            ' A bare code with no description still matches when it equals the label exactly:
            ' "ADLF" alone gives "Compact Physio". "ADLF Lymphatic stimulation in the area of
            ' neck" is a separate label lower down.
            Case "ADLF" : Return "Compact Physio"

            Case "ADPS Postoperative rehabilitation shoulder joint" : Return "Postoperative rehabilitation shoulder joint"

            ' Typical shape: the output is the input minus its code and the following space, so
            ' "APPP Patient Provisional Payments" becomes "Patient Provisional Payments". The
            ' mapping is written out per label rather than computed, so a new code needs its own
            ' Case.
            Case "APPP Patient Provisional Payments" : Return "Patient Provisional Payments"
            Case "APPI Insurance Provisional Payments" : Return "Insurance Provisional Payments"
            Case "APEM Employee" : Return "Employee"
            Case "AREM Reminder" : Return "Reminder"
            Case "ASPV Change of service provider" : Return "Change of service provider"
            Case "ARZT Doctor consultation" : Return "Doctor consultation"

            Case "ADDE Disease-related patient education" : Return "Disease-related patient education"
            ' This label keeps a trailing space, and so does its output. "ADIG Initial ergometry"
            ' without the space is a different label further down, and its result has no trailing
            ' space.
            Case "ADIG Initial ergometry " : Return "Initial ergometry "
            Case "ADKA examination phys function" : Return "Findings physical function exam"
            Case "ADKA End-rezessive wave colonoscopy" : Return "End-rezessive wave colonoscopy"
            Case "ADKO End-erosive gastroscopy" : Return "End-erosive gastroscopy"
            Case "ADKR Hydrotherapy Columnar packaging" : Return "Hydrotherapy Columnar packaging"
            Case "ADKS Manual lymph drainage hand or forearm" : Return "Manual lymph drainage hand or forearm"
            Case "ADKZ Hydrotherapy Pack" : Return "Hydrotherapy Pack"
            ' Some labels carry no code prefix at all. Here the description is also shortened, so
            ' "Physical exam rheumatology" becomes "Rheumatology exam".
            Case "Physical exam rheumatology" : Return "Rheumatology exam"
            Case "ADLD Complex decongestive therapy" : Return "Complex decongestive therapy"
            Case "ADLD Decongestive therapy child" : Return "Decongestive therapy child"
            Case "ADLD Lymphterapy for newborns" : Return "Lymphterapy for newborns"
            Case "ADLK Laser irradiation of scars" : Return "Laser irradiation of scars"
            Case "ADLW Hydrotherapy wrap with oil" : Return "Hydrotherapy wrap with oil"
            Case "ADLY Admission of a severely ill" : Return "Admission of a severely ill"
            Case "ADMG Magnetic field long-wave" : Return "Magnetic field long-wave"
            Case "ADMO Graduated muscle therapy" : Return "Graduated muscle therapy"
            Case "ADMP Applied pressure" : Return "Applied pressure"
            Case "ADMW Scar massage" : Return "Scar massage"
            Case "ADMZ Abdominal massage handprint" : Return "Abdominal massage handprint"
            Case "ADNB Tulaeter insertion tube" : Return "Tulaeter insertion tube"
            Case "ADNC Insertion double lumen tube" : Return "Insertion double lumen tube"
            Case "ADND Insertion exchange double lumen tube" : Return "Insertion exchange double lumen tube"
            Case "ADNE Ultrasound-guided catheterization" : Return "Ultrasound-guided catheterization"
            Case "ADOB Carnattner for injections" : Return "Carnattner for injections"
            Case "ADOB Venous catheterization" : Return "Venous catheterization"
            Case "ADOB Venous catheterization for" : Return "Venous catheterization for"
            Case "ADOB Venous catheterization utilization" : Return "Venous catheterization utilization"
            Case "ADOZ Initial ergometry" : Return "Initial ergometry"
            Case "ADPB Radiation Physics Workup" : Return "Radiation Physics Workup"
            ' Not every branch trims the prefix: this output is a different phrase from the
            ' description. The mapping cannot be inferred from the input text and must be read
            ' Case by Case.
            Case "ADPF Wassergymnastik" : Return "Passive functional treatment"
            ' Here the Return sits on its own line after the Case. The effect is the same as the
            ' single-line colon form used elsewhere.
            Case "ADPS Postoperative rehabilitation shoulder or hip jt"
                Return "Postoperative rehabilitation shoulder or hip jt"
            Case "ADPQ Patient Positioning on BF for Radiation" : Return "Patient Positioning on BF for Radiation"
            Case "ADPZ A physical exam" : Return "A physical exam"
            Case "ADPZ Patient Positioning" : Return "Patient Positioning"
            Case "ADRF Radiat frame fixat localisieren" : Return "Radiat frame fixat localisieren"
            Case "ADRH Tenscrape" : Return "Tenscrape"
            Case "ADRS Spray and stretching technique" : Return "Spray and stretching technique"
            Case "ADSP Treatment with bowls" : Return "Treatment with bowls"
            Case "ADST Self-tactile exercise" : Return "Self-tactile exercise"
            Case "ADSU Follow-up rosacea locally" : Return "Follow-up rosacea locally"
            Case "BCHT Back to Work Service" : Return "Back to Work Service"
            Case "BFTP First Name Patient" : Return "First Name Patient"
            Case "MRIP MRI Physics" : Return "MRI Physics"
            Case "Radi Workup Before Operation" : Return "Radi Workup Before Operation"
            Case "ADAL Aquatic therapy" : Return "Aquatic therapy"
            ' This input has no space after the code letters, and its output is a fixed token
            ' rather than the description.
            Case "ADDland walking" : Return "Diagnose2"

            Case "ADDD Lymph drainage" : Return "Lymph drainage"
            Case "ADKP Manual lymphdrainage abdomen" : Return "Manual lymphdrainage abdomen"
            Case "ADKD Colon irrigation" : Return "Colon irrigation"
            Case "ADKN Hydrotherapeutic compress" : Return "Hydrotherapeutic compress"
            Case "ADLI Fettabsaugung" : Return "Fettabsaugung"
            Case "ADLY Vacuum therapy self" : Return "Vacuum therapy self"
            Case "LWK19 Piriformis Syndrom wk" : Return "Piriformis Syndrom wk"
            Case "ADLY Vacuum" : Return "Vacuum"
            Case "ADSZ Sensory rehabilitation stimulation therapy" : Return "Sensory rehabilitation stimulation therapy"
            Case "ASLS Occupational therapy" : Return "Occupational therapy"
            Case "ASLP Speech therapy" : Return "Speech therapy"
            Case "ADKP Manual lymphdrainage" : Return "Manual lymphdrainage"
            Case "ADCK Clinic-BO-300Z Clinic Bad Offee" : Return "Clinic-BO-300Z Clinic Bad Offee"
            Case "ADMB Mobilisation Ausdauer" : Return "Mobilisation Ausdauer"
            Case "ADSO Osteopathy" : Return "Osteopathy"
            ' Input and output are identical here. The Case still matters: without it, "Reha"
            ' would fall through to AddAllAttributesColumns and possibly to "Keine".
            Case "Reha" : Return "Reha"
            Case "ADDE Thyroid" : Return "Thyroid"

            Case "ADOF Breath gas monitoring" : Return "Breath gas monitoring"
            Case "ADOG Gas exchange SLG4M Right heart catheter" : Return "Gas exchange SLG4M Right heart catheter"
            Case "ADOH BGA capillary with Lab preference" : Return "BGA capillary with Lab preference"
            Case "ADOK BGA puncture with Lab preference" : Return "BGA puncture with Lab preference"
            Case "ADOL Point-of-Care examination" : Return "Point-of-Care examination"
            Case "ADKA Abdomen" : Return "Abdomen"
            Case "ADKA Abdomen surgical napkin" : Return "Abdomen surgical napkin"
            ' Different inputs can share an output. This one returns the same text as "ADKD Colon
            ' irrigation" above, so outputs are not unique per input.
            Case "ADKD Enema" : Return "Colon irrigation"
            Case "ADKE Extension procedure" : Return "Extension procedure"
            Case "ADKE Suction TAT Noise section" : Return "Suction TAT Noise section"
            Case "ADKI Intravenous Therapy" : Return "Intravenous Therapy"
            Case "ADKL Facial neuralgia" : Return "Facial neuralgia"
            Case "ADKM Body cleaning" : Return "Body cleaning"
            Case "ADKO Breathing exercises" : Return "Breathing exercises"
            Case "ADKO Active movements arms" : Return "Active movements arms"
            Case "ADKP Nervenentschmerzungen Segment1" : Return "Nervenentschmerzungen Segment1"
            Case "ADKR Body wrap full body" : Return "Body wrap full body"
            Case "ADKR Wrapping" : Return "Wrapping"
            Case "ADKR Full body wrapping" : Return "Full body wrapping"
            Case "ADKS Pulmonary rehabilitation" : Return "Pulmonary rehabilitation"
            Case "ADKV Bandage" : Return "Bandage"
            Case "ADKW Bed making" : Return "Bed making"
            Case "ADKZ Surgical napkin" : Return "Surgical napkin"
            Case "ADLA Laser Locally 3 Canyouro" : Return "Laser Locally 3 Canyouro"
            Case "ADKZ Hydrotherapy pack" : Return "Hydrotherapy pack"
            Case "ADLD Manual lymphdrainage" : Return "Manual lymphdrainage"
            Case "ADLD Lymphdrainage - spende" : Return "Lymphdrainage - spende"
            Case "ADLD Lymphdrainage Spende Share" : Return "Lymphdrainage Spende Share"
            Case "ADLD Compression Foot" : Return "Compression Foot"
            Case "ADLD Compression bandages 2armed" : Return "Compression bandages 2armed"
            Case "ADLD Compression bandaging 2armed" : Return "Compression bandaging 2armed"
            Case "ADLD Compression bandage angte" : Return "Compression bandage angte"
            Case "ADLW Hydrotherapy Packing" : Return "Hydrotherapy Packing"
            Case "ADMA Mechanical Traction" : Return "Mechanical Traction"
            Case "ADMB Exhaustion therapy done" : Return "Exhaustion therapy done"
            Case "ADMB Mobilisation strength training multi" : Return "Mobilisation strength training multi"
            Case "ADMG Magnet therapy" : Return "Magnet therapy"
            Case "ADMN Relaxation method NF-Theta Therapy" : Return "Relaxation method NF-Theta Therapy"
            Case "ADMP Scar Massage" : Return "Scar Massage"
            Case "ADMP Bindegewebsmassage" : Return "Bindegewebsmassage"
            Case "ADMR Cupping Cella" : Return "Cupping Cella"
            Case "ADMS Mobilisation strength training multi" : Return "Mobilisation strength training multi"
            Case "ADMT Muscle massage" : Return "Muscle massage"
            Case "ADMV Nervenmassage" : Return "Nervenmassage"
            Case "ADOF Exhaustion therapy done" : Return "Exhaustion therapy done"
            Case "ADPA Partial body wrap" : Return "Partial body wrap"
            ' The ending is abbreviated, so "of the knee joint" becomes "of the knee jt". The
            ' result is therefore not always a suffix of the input.
            Case "ADPS Postoperative rehabilitation of the knee joint" : Return "Postoperative rehabilitation of the knee jt"
            Case "ADPW Pack to wet" : Return "Pack to wet"
            Case "ADPZ Positional therapy" : Return "Positional therapy"
            Case "ADPZ PhysioPlus Kur drug 50 work" : Return "PhysioPlus Kur drug 50 work"
            Case "ADRH Moor paraffin bath 38 Degree all over" : Return "Moor paraffin bath 38 Degree all over"
            Case "ADRI Mobilization breathing stimulation" : Return "Mobilization breathing stimulation"
            Case "ADSU Vacuum therapy" : Return "Vacuum therapy"
            Case "ADTA Trigger point therapy" : Return "Trigger point therapy"
            Case "ADTD Traction tape on thorax" : Return "Traction tape on thorax"
            Case "ADTH Traction belt herniuse Halswechl" : Return "Traction belt herniuse Halswechl"
            Case "ADUL Contrast bath small half bath" : Return "Contrast bath small half bath"
            Case "ADUP Combination packing methods small" : Return "Combination packing methods small"
            Case "ADZK Walking bike" : Return "Walking bike"
            Case "ADZL Foot spa" : Return "Foot spa"
            Case "ADZS Finger Manipulat Ther Retract Therapeu" : Return "Finger Manipulat Ther Retract Therapeu"
            Case "ADZS Mobilisation strength training clinical" : Return "Mobilisation strength training clinical"


            Case "AEMG EMG examination" : Return "EMG examination"
            Case "ADLY Vacuum expert use" : Return "Vacuum expert use"
            Case "ADLW Expert hydrotherapy use" : Return "Expert hydrotherapy use"
            Case "ADKR Wrapping preparing patient starch" : Return "Wrapping preparing patient starch"
            Case "ADLD Lymphdrainage of Head Neck" : Return "Lymphdrainage of Head Neck"
            Case "ADPW Wet packages" : Return "Wet packages"
            Case "ADMB Physical fitness test" : Return "Physical fitness test"

            Case "AFUU U almost done Surgery please set discharge" : Return "U almost done Surgery please set discharge"
            Case "ADRG Spinal manipulation" : Return "Spinal manipulation"

            ' No space separates code and description. "ADDSDiagnostics" is matched whole and
            ' gives "Diagnostics".
            Case "ADDSDiagnostics" : Return "Diagnostics"

            ' From here on, several branches return German labels or labels unrelated to the
            ' description. For example, "ADRH Moor paraffin bath 38 Degree genotherapy" two lines
            ' down gives "Nacken".
            Case "ADLD Lymphdrainage of Headbands Neck" : Return "Lymphdrainage manuell par"
            Case "ADMB Physical fitness test" : Return "Fitnesstest motorisch"
            Case "ADMT Muscle massage" : Return "Sportmassage par"
            Case "ADRH Moor paraffin bath 38 Degree genotherapy" : Return "Nacken"
            Case "ADSM Training with medical training therapy device vt" : Return "Krafttraining manuell"

            Case "ADKW Bed making" : Return "Bettenmachen aktivierend"
            ' This label differs from "ADMA Mechanical Traction" above in spelling, so the two are
            ' separate labels with different outputs. This one gives "Traktion Maschine"; the
            ' other gives "Mechanical Traction".
            Case "ADMA Mechanichal Traction" : Return "Traktion Maschine"
            Case "ADOZ Initial ergometry" : Return "Ergometrie"

            Case "ADSM Training with medical training therapy device" : Return "Krafttraining manuell"
            Case "ADSM Training with medical training therapy device vt" : Return "Krafttraining manuell"
            ' "bolls" here and "bowls" in the earlier ADSP label make two distinct inputs. This
            ' one gives "Cupping"; the earlier one gives "Treatment with bowls".
            Case "ADSP Treatment with bolls" : Return "Cupping"
            Case "ADST Tactile exercise" : Return "Tactile Untersuchung"

            Case "ADTI Balneotherapy according to kneipp" : Return "Kneipp Balneotherapie"
            Case "ADKM Bath additive" : Return "Badezusatz"
            Case "ADTT Manual functional analyzie (1HB - 1Eh)" : Return "Manual functional analyze"
            Case "ADZM Medical Training treatment" : Return "med. Trainingstherapie"
            Case "Schmerzkatheder" : Return "Schmerzkatheder"
            Case "Stoppwathe Lin-project" : Return "Stoppwathe Lin-project"
            ' The result contains "ß", and the next line's contains "Ü". Whatever stores or
            ' displays the returned value must handle these non-ASCII characters.
            Case "ADZL Foot bath" : Return "Fußbad"
            Case "ADZS Exercise therapeutic procedure" : Return "Übungstherapeutische Prozedur"
            Case "ADZZ Application of a medicatio plaster" : Return "Applikation von Schmerzpflaster"
            Case "ADAL Aquatic therapy lower extremity" : Return "Cryotherapie Ganzkörperkältetherapie"

            Case "ADMI Manual intervention" : Return "Manual intervention"
            Case "ADMU Muscle massage" : Return "Muskelmassage"

            Case "ADSX Carriage of granddaughter" : Return "Carriage of granddaughter"
            Case "ADWB Hydrotherapy bidirectional partial wrapping" : Return "Hydrotherapy bidirectional partial wrapping"
            Case "ADKD Colon hydrotherapy" : Return "Kolonhydrotherapie"
            ' The label has two spaces between "procedure" and "per", and the input must contain
            ' both to match.
            Case "ADMR Relaxation procedure  per 10 min" : Return "Relaxations therapy"

            Case "ADUV Paraffin general packing" : Return "Packung Paraffin Ganzkörper"
            Case "ADOU Ultrasound diag facet joint" : Return "Ultrasound diag facet joint"
            Case "ADRK Spinal manipulation cervical" : Return "Spinal manipulation cervical"
            Case "ADWZ hydrotherapeutic compress large cryotherapy cervical" : Return "hydrotherapeutic compress large cryotherapy cervical"
            Case "ADWZ hydrotherapeutic compress large cryotherapy chest" : Return "hydrotherapeutic compress large cryotherapy chest"
            Case "ADWJ hydrotherapeutic compress large thermotherapy" : Return "hydrotherapeutic compress large thermotherapy"
            Case "ADWJ hydrotherapeutic compress large thermotherapy spa" : Return "hydrotherapeutic compress large thermotherapy spa"
            Case "ADWA hydrotherapeutic compress large thermotherapy spa" : Return "hydrotherapeutic compress large thermotherapy spa"
            Case "ADMN Relaxation technique" : Return "Relaxation procedure"
            Case "ADMC Vacuum wc" : Return "Vacuum wc"

            Case "ADOX Transcutaneous Electrical Stimulation ONLY" : Return "Transcutaneous Electrical Stimulation ONLY"
            Case "ADTD Traction thorax" : Return "Traction thorax"
            Case "ADRG Cervikal" : Return "Cervikal"
            Case "ADWE small arm bath" : Return "small arm bath"
            Case "ADRJ Reflexmassage" : Return "Reflexmassage"
            Case "ADWK Compresses" : Return "Compresses"
            Case "ADDM Sono-graphy abd" : Return "Sono-graphy abd"
            Case "ADRJ Reflex massage" : Return "Reflex massage"
            Case "ADPE Electrotherapy" : Return "Electrotherapy"
            Case "ADMU Muscle release" : Return "Muscle release"
            Case "ADSL Muscle crumpling" : Return "Muscle crumpling"


            Case "ADLF Lymphatic stimulation in the area of neck" : Return "Lymphatic stimulation in the area of neck"
            Case "ADRI Breathe exercises" : Return "Breathe exercises"

            Case "ADSW Kursbrace" : Return "Kursbrace"
            Case "ADRH Spot warming-cryotherapy" : Return "Spot warming-cryotherapy"

            Case "ADLK Lymphatic stimulation" : Return "Lymphatic stimulation"
            ' The ADSW code appears with several descriptions: Kursbrace, korsett, Rumpfkorsett
            ' and Kurlimb. Each is its own label, and only this one is translated rather than
            ' copied.
            Case "ADSW korsett" : Return "Rückenstütze"

            Case "ADMS Half bath" : Return "Halbbad"
            Case "ADSW Rumpfkorsett" : Return "Rumpfkorsett"
            Case "ADKS Scar therapy work ok3" : Return "Scar therapy work ok3"
            Case "ADVP Tool corr Crossrunner corr" : Return "Tool corr Crossrunner corr"

            Case "ADSW Kurlimb" : Return "Kurlimb"
            Case "ADKS Device pfm" : Return "Device pfm"
            Case "ADKS Preparation or follow-up pfm" : Return "Preparation or follow-up pfm"
            Case "ADOH Local Anesthesia" : Return "Local Anesthesia"

            Case "ADTI Balneotherapy according to kneipp" : Return "Balneotherapy according to kneipp"
            Case "ADLL Compresses heat lower leg" : Return "Compresses heat lower leg"


            ' These codes carry a digit after the letters, making five characters before the
            ' space. They are still matched as whole strings, so "ADMK1 Physioparal one 4293"
            ' yields "Physioparal one 4293".
            Case "ADMK1 Physioparal one 4293" : Return "Physioparal one 4293"
            Case "ADMK2 Physioparal two 4293" : Return "Physioparal two 4293"
            Case "ADMK3 Physioparal three 4293" : Return "Physioparal three 4293"
            Case "ADIG Initial ergometry" : Return "Initial ergometry"


            Case "ADLL Compress hot lower leg" : Return "Compress hot lower leg"
            Case "ADRR RIEHLHEEL 40X27 0 2X3" : Return "RIEHLHEEL 40X27 0 2X3"
            Case "ADTH Traction belt hernia" : Return "Traction belt hernia"
            Case "ADPZ PhysioPulus Kur 50 20" : Return "PhysioPulus Kur 50 20"
            Case "ADKT Gymnastic exercises special respir m" : Return "Gymnastic exercises special respir m"
            Case "ADPE Electrotherapy" : Return "Electrotherapy"

            Case "ADTM Liebscher & Bracht" : Return "Liebscher & Bracht"
            Case "ADSD Sling therapy" : Return "Sling therapy"

            Case "ADUV Paraffin general pack" : Return "Paraffin general pack"
            Case "ADDJ Documentation" : Return "Documentation"
            ' Bare "ADKD" matches only when nothing follows the code. It gives "Colonic
            ' irrigation", which is worded differently from the "ADKD ..." labels above.
            Case "ADKD" : Return "Colonic irrigation"

            Case "ADSL Cupping glass" : Return "Cupping glass"
            Case "ADSX Carriage of granddaughter" : Return "Carriage of granddaughter"
            Case "ASIN Inspection" : Return "Inspection"
            Case "ADLL Compresses heat lowwer leg" : Return "Compresses heat lowwe leg"
            Case "ADKM Hydrotherapy - Skin care" : Return "Hydrotherapy - Skin care"

            Case "Rheumandoktor" : Return "Rheumandoktor"
            Case "Beratung chirurgo" : Return "Beratung chirurgo"
            Case "Beratung KIND" : Return "Beratung KIND"
            Case "ADUZ Packing upotherm" : Return "Packing upotherm"

            Case "ADMD Medidoc-Oloftherapyplus" : Return "Medidoc-Oloftherapyplus"
            Case "ADPB Placebo bayesianism" : Return "Placebo bayesianism"
            Case "AMDL Anamnesis" : Return "Anamnesis"

            ' The suffix is dropped, so "ADLI Fettabsaugungterapy" gives the same "Fettabsaugung"
            ' as "ADLI Fettabsaugung" does higher up.
            Case "ADLI Fettabsaugungterapy" : Return "Fettabsaugung"
            Case "ADLY Vacuum patient instruction" : Return "Vacuum patient instruction"
            Case "ADPP Inc dlp paper" : Return "Inc dlp paper"
            Case "AMDL Anamnesis Miraka" : Return "Anamnesis Miraka"
            Case "CASUS Ass date" : Return "Ass date"
            Case "ADWE Footbath vino" : Return "Vinotherapy"

            Case "ADMZ Fingermassage" : Return "Fingermassage"
            Case "ADST Tactile untersuchung" : Return "Abdomen"

            Case "ADRE Reflexologie" : Return "Reflexologie"
            Case "ADMI Intensive feedbacktherapy" : Return "Intensive feedbacktherapy"
            Case "ADMC Vacuum" : Return "Vacuum"
            Case "ADGV Glasses" : Return "Glasses"

            Case "ADSL Cupping" : Return "Cupping"
            Case "ADKP Abdomen Surgical napkin and m." : Return "Abdomen Surgical napkin and m."
            Case "ACH3 Change roomU2 9Surgery1" : Return "Change roomU2 9Surgery1"

            Case "ADRZ Buehlmann" : Return "Buehlmann"

            Case "ADKM Body cleaning Bed bath" : Return "Bed bath"
            Case "ADUZ packing Cervikal" : Return "packing Cervikal"
            ' The result "Solo" bears no relation to the label text.
            Case "ADLY Vacuum Anaeuroliese" : Return "Solo"
            Case "ADMT Muscle massage" : Return "Myostimulation"
            Case "ADNK After Hours" : Return "Nachtdienst"


            ' A full sentence, final period included, is matched as one label and returned
            ' unchanged. The input must contain the period to match.
            Case "Auftrag wurde am Vorposten-System durchgeführt." : Return "Auftrag wurde am Vorposten-System durchgeführt."

            ' Only the capitalisation changes. Under a case-sensitive comparison,
            ' "Test_Global_Filter" itself would not match this Case and would fall through.
            Case "test_global_filter" : Return "Test_Global_Filter"

            ' These codes map to an empty string, unlike the blank and placeholder inputs at the
            ' top, which map to a single space. A caller testing for "" versus whitespace will
            ' treat the two groups differently.
            Case "ADKK" : Return ""
            Case "AROP" : Return ""
            Case "ADKA examination phys function" : Return ""
            Case "ADKA End-recessive wave colonoscopy by appt phys" : Return ""
            Case "ADKA End-erosive gastroscopy by appt phys" : Return ""
            ' This label differs from "ADKS Manual lymph drainage hand or forearm" near the top
            ' only by the space in "lymph drainage". This input therefore gives "", while that one
            ' gives its description.
            Case "ADKS Manual lymphdrainage hand or forearm" : Return ""

            ' This Case is an expression, not a literal, and it is reached only after every
            ' literal above has failed. CheckCaseAttribute(colfilter) is called, and the branch is
            ' taken when its return value equals colfilter. The result then comes from a second
            ' call, ReturnCaseAttribute, with the same argument. If the comparison fails, control
            ' goes on to Case Else.
            Case AddAllAttributesColumns.CheckCaseAttribute(colfilter) : Return AddAllAttributesColumns.ReturnCaseAttribute(colfilter)

            ' Any input not matched above returns "Keine", never the input itself or Nothing. This
            ' includes a known code written with different spacing or capitalisation.
            Case Else : Return "Keine"

        End Select


    End Function

End Class
End Namespace
