Partial Public Class FG04A
    ''' <summary>
    ''' The single As String at the end of the list types every name before it, so all twenty-four
    ''' variables on this line, awv through CAAAA, are String, not Object, and every declaration
    ''' line below follows the same rule. Shared gives each name one slot for the whole process.
    ''' Other classes reach it as FG04A.awv, any part of this partial class reaches it as plain awv,
    ''' and there is no separate value per instance.
    ''' </summary>
    Public Shared awv, aww, awx, awy, awz, axa, axb, axc, axd, axe, axf, axg, axh, axi, axj, axk, axl, axm, axn, axo, BAAA, BAAAA, CAAA, CAAAA As String
    ''' <summary>
    ''' With no initializer these fields start as Nothing. VB's = and &lt;&gt; operators and Len
    ''' treat Nothing like a zero-length string, so B0AA = "" is True and Len(B0AA) is 0 before any
    ''' assignment. Calling a member such as .Length, .Trim or .Substring on an unset field throws
    ''' NullReferenceException, so code that may read a field before it is set has to use those
    ''' operators or String.IsNullOrEmpty.
    ''' </summary>
    Public Shared axp, axq, axr, axs, axt, axu, axv, axw, axx, axy, axz, aya, ayb, ayc, ayd, aye, ayf, ayg, ayh, ayi, B0AA, B0AAA, C0AA, C0AAA As String
    ''' <summary>
    ''' In the first family only the character after the leading B or C varies, and the tail is AA
    ''' or AAA for both letters. That character takes A first (BAAA), then 0 to 9, then B to H, one
    ''' value per line. This line therefore holds B1AA, B1AAA, C1AA and C1AAA, and the line before
    ''' holds the 0 set.
    ''' </summary>
    Public Shared ayj, ayk, ayl, aym, ayn, ayo, ayp, ayq, ayr, ays, ayt, ayu, ayv, ayw, ayx, ayy, ayz, aza, azb, azc, B1AA, B1AAA, C1AA, C1AAA As String
    ''' <summary>
    ''' VB identifiers ignore case, so b2aa, B2AA and B2Aa all name the same field. A new member in
    ''' any part of FG04A whose name differs from one of these only in case is a duplicate
    ''' declaration and will not compile. The same happens when a name is declared a second time in
    ''' another part file.
    ''' </summary>
    Public Shared azd, aze, azf, azg, azh, azi, azj, azk, azl, azm, azn, azo, azp, azq, azr, azs, azt, azu, azv, azw, B2AA, B2AAA, C2AA, C2AAA As String
    ''' <summary>
    ''' Because these are fields, not properties, an assignment runs no code. Nothing is notified
    ''' when baa or any other name here changes, and a caller that needs the current text must read
    ''' the field again at that point.
    ''' </summary>
    Public Shared azx, azy, azz, baa, bab, bac, bad, bae, baf, bag, bah, bai, baj, bak, bal, bam, ban, bao, bap, baq, B3AA, B3AAA, C3AA, C3AAA As String
    ''' <summary>
    ''' Writing a String reference is atomic, so a reader on another thread gets either the old
    ''' string or the new one, never a mix. A read-modify-write such as bar &amp;= "x" takes two
    ''' steps, and two threads doing it at once can drop one append, so callers that update from
    ''' several threads need a lock of their own.
    ''' </summary>
    Public Shared bar, bas, bat, bau, bav, baw, bax, bay, baz, bba, bbb, bbc, bbd, bbe, bbf, bbg, bbh, bbi, bbj, bbk, B4AA, B4AAA, C4AA, C4AAA As String
    ''' <summary>
    ''' Strings are immutable, so bbl &amp;= part builds a new string and stores its reference each
    ''' time. Appending n parts in a loop this way copies the growing text n times.
    ''' </summary>
    Public Shared bbl, bbm, bbn, bbo, bbp, bbq, bbr, bbs, bbt, bbu, bbv, bbw, bbx, bby, bbz, bca, bcb, bcc, bcd, bce, B5AA, B5AAA, C5AA, C5AAA As String
    Public Shared bcf, bcg, bch, bci, bcj, bck, bcl, bcm, bcn, bco, bcp, bcq, bcr, bcs, bct, bcu, bcv, bcw, bcx, bcy, B6AA, B6AAA, C6AA, C6AAA As String
    Public Shared bcz, bda, bdb, bdc, bdd, bde, bdf, bdg, bdh, bdi, bdj, bdk, bdl, bdm, bdn, bdo, bdp, bdq, bdr, bds, B7AA, B7AAA, C7AA, C7AAA As String
    Public Shared bdt, bdu, bdv, bdw, bdx, bdy, bdz, bea, beb, bec, bed, bee, bef, beg, beh, bei, bej, bek, bel, bem, B8AA, B8AAA, C8AA, C8AAA As String
    Public Shared ben, beo, bep, beq, ber, bes, bet, beu, bev, bew, bex, bey, bez, bfa, bfb, bfc, bfd, bfe, bff, bfg, B9AA, B9AAA, C9AA, C9AAA As String
    ''' <summary>
    ''' After B9AA the varying character goes on with B, not A, because A was used first for BAAA.
    ''' BBAA here and BAAA are therefore separate fields.
    ''' </summary>
    Public Shared bfh, bfi, bfj, bfk, bfl, bfm, bfn, bfo, bfp, bfq, bfr, bfs, bft, bfu, bfv, bfw, bfx, bfy, bfz, bga, BBAA, BBAAA, CBAA, CBAAA As String
    Public Shared bgb, bgc, bgd, bge, bgf, bgg, bgh, bgi, bgj, bgk, bgl, bgm, bgn, bgo, bgp, bgq, bgr, bgs, bgt, bgu, BCAA, BCAAA, CCAA, CCAAA As String
    Public Shared bgv, bgw, bgx, bgy, bgz, bha, bhb, bhc, bhd, bhe, bhf, bhg, bhh, bhi, bhj, bhk, bhl, bhm, bhn, bho, BDAA, BDAAA, CDAA, CDAAA As String
    Public Shared bhp, bhq, bhr, bhs, bht, bhu, bhv, bhw, bhx, bhy, bhz, bia, bib, bic, bid, bie, bif, big, bih, bii, BEAA, BEAAA, CEAA, CEAAA As String
    Public Shared bij, bik, bil, bim, bin, bio, bip, biq, bir, bis, bit, biu, biv, biw, bix, biy, biz, bja, bjb, bjc, BFAA, BFAAA, CFAA, CFAAA As String
    Public Shared bjd, bje, bjf, bjg, bjh, bji, bjj, bjk, bjl, bjm, bjn, bjo, bjp, bjq, bjr, bjs, bjt, bju, bjv, bjw, BGAA, BGAAA, CGAA, CGAAA As String
    ''' <summary>
    ''' H is the last value the varying character takes in the first family. BHAA, BHAAA, CHAA and
    ''' CHAAA close it, and the next declaration line starts the BA0A layout.
    ''' </summary>
    Public Shared bjx, bjy, bjz, bka, bkb, bkc, bkd, bke, bkf, bkg, bkh, bki, bkj, bkk, bkl, bkm, bkn, bko, bkp, bkq, BHAA, BHAAA, CHAA, CHAAA As String
    ''' <summary>
    ''' From here the four trailing names move the varying part one place right, from BxAA to BAxA.
    ''' BA0A and BAA0 are therefore different fields, and the two families must not be mixed up when
    ''' reading or writing a value.
    ''' </summary>
    Public Shared bkr, bks, bkt, bku, bkv, bkw, bkx, bky, bkz, bla, blb, blc, bld, ble, blf, blg, blh, bli, blj, blk, BA0A, BA0AA, CA0A, CA0AA As String
    ''' <summary>
    ''' In the second family the base name ends in a single A and the longer one adds a second
    ''' (B00A, B00AA), where the first family used AA and AAA. So B0AA and B00A, or B0AAA and B00AA,
    ''' are unrelated fields despite their likeness.
    ''' </summary>
    Public Shared bll, blm, bln, blo, blp, blq, blr, bls, blt, blu, blv, blw, blx, bly, blz, bma, bmb, bmc, bmd, bme, B00A, B00AA, C00A, C00AA As String
    Public Shared bmf, bmg, bmh, bmi, bmj, bmk, bml, bmm, bmn, bmo, bmp, bmq, bmr, bms, bmt, bmu, bmv, bmw, bmx, bmy, B10A, B10AA, C10A, C10AA As String
    Public Shared bmz, bna, bnb, bnc, bnd, bne, bnf, bng, bnh, bni, bnj, bnk, bnl, bnm, bnn, bno, bnp, bnq, bnr, bns, B20A, B20AA, C20A, C20AA As String
    ''' <summary>
    ''' Assigning Nothing to one of these fields returns it to its starting state. After that,
    ''' reading it through .Length throws again, while B30A = "" is True again.
    ''' </summary>
    Public Shared bnt, bnu, bnv, bnw, bnx, bny, bnz, boa, bob, boc, bod, boe, bof, bog, boh, boi, boj, bok, bol, bom, B30A, B30AA, C30A, C30AA As String
    Public Shared bon, boo, bop, boq, bor, bos, bot, bou, bov, bow, box, boy, boz, bpa, bpb, bpc, bpd, bpe, bpf, bpg, B40A, B40AA, C40A, C40AA As String
    Public Shared bph, bpi, bpj, bpk, bpl, bpm, bpn, bpo, bpp, bpq, bpr, bps, bpt, bpu, bpv, bpw, bpx, bpy, bpz, bqa, B50A, B50AA, C50A, C50AA As String
    Public Shared bqb, bqc, bqd, bqe, bqf, bqg, bqh, bqi, bqj, bqk, bql, bqm, bqn, bqo, bqp, bqq, bqr, bqs, bqt, bqu, B60A, B60AA, C60A, C60AA As String
    Public Shared bqv, bqw, bqx, bqy, bqz, bra, brb, brc, brd, bre, brf, brg, brh, bri, brj, brk, brl, brm, brn, bro, B70A, B70AA, C70A, C70AA As String
    Public Shared brp, brq, brr, brs, brt, bru, brv, brw, brx, bry, brz, bsa, bsb, bsc, bsd, bse, bsf, bsg, bsh, bsi, B80A, B80AA, C80A, C80AA As String
    Public Shared bsj, bsk, bsl, bsm, bsn, bso, bsp, bsq, bsr, bss, bst, bsu, bsv, bsw, bsx, bsy, bsz, bta, btb, btc, B90A, B90AA, C90A, C90AA As String
    Public Shared btd, bte, btf, btg, bth, bti, btj, btk, btl, btm, btn, bto, btp, btq, btr, bts, btt, btu, btv, btw, BB0A, BB0AA, CB0A, CB0AA As String
    Public Shared btx, bty, btz, bua, bub, buc, bud, bue, buf, bug, buh, bui, buj, buk, bul, bum, bun, buo, bup, buq, BC0A, BC0AA, CC0A, CC0AA As String
    Public Shared bur, bus, but, buu, buv, buw, bux, buy, buz, bva, bvb, bvc, bvd, bve, bvf, bvg, bvh, bvi, bvj, bvk, BD0A, BD0AA, CD0A, CD0AA As String
    ''' <summary>
    ''' GetType(FG04A).GetField("bvl") finds this field by name through reflection. That lookup is
    ''' case-sensitive by default, unlike VB source, so "BVL" is found only when
    ''' BindingFlags.IgnoreCase is passed together with Public and Static.
    ''' </summary>
    Public Shared bvl, bvm, bvn, bvo, bvp, bvq, bvr, bvs, bvt, bvu, bvv, bvw, bvx, bvy, bvz, bwa, bwb, bwc, bwd, bwe, BE0A, BE0AA, CE0A, CE0AA As String
    Public Shared bwf, bwg, bwh, bwi, bwj, bwk, bwl, bwm, bwn, bwo, bwp, bwq, bwr, bws, bwt, bwu, bwv, bww, bwx, bwy, BF0A, BF0AA, CF0A, CF0AA As String
    Public Shared bwz, bxa, bxb, bxc, bxd, bxe, bxf, bxg, bxh, bxi, bxj, bxk, bxl, bxm, bxn, bxo, bxp, bxq, bxr, bxs, BG0A, BG0AA, CG0A, CG0AA As String
    Public Shared bxt, bxu, bxv, bxw, bxx, bxy, bxz, bya, byb, byc, byd, bye, byf, byg, byh, byi, byj, byk, byl, bym, BH0A, BH0AA, CH0A, CH0AA As String
    ''' <summary>
    ''' Here the third character moves to 1 and the second restarts at A, keeping the order A, 0 to
    ''' 9, B to H. Each run therefore spans eighteen declaration lines. To find B53A, take the run
    ''' whose third character is 3 and step to the entry after B43A.
    ''' </summary>
    Public Shared byn, byo, byp, byq, byr, bys, byt, byu, byv, byw, byx, byy, byz, bza, bzb, bzc, bzd, bze, bzf, bzg, BA1A, BA1AA, CA1A, CA1AA As String
    Public Shared bzh, bzi, bzj, bzk, bzl, bzm, bzn, bzo, bzp, bzq, bzr, bzs, bzt, bzu, bzv, bzw, bzx, bzy, bzz, caa, B01A, B01AA, C01A, C01AA As String
    Public Shared cab, cac, cad, cae, caf, cag, cah, cai, caj, cak, cal, cam, can, cao, cap, caq, car, cas, cat, cau, B11A, B11AA, C11A, C11AA As String
    Public Shared cav, caw, cax, cay, caz, cba, cbb, cbc, cbd, cbe, cbf, cbg, cbh, cbi, cbj, cbk, cbl, cbm, cbn, cbo, B21A, B21AA, C21A, C21AA As String
    Public Shared cbp, cbq, cbr, cbs, cbt, cbu, cbv, cbw, cbx, cby, cbz, cca, ccb, ccc, ccd, cce, ccf, ccg, cch, cci, B31A, B31AA, C31A, C31AA As String
    Public Shared ccj, cck, ccl, ccm, ccn, cco, ccp, ccq, ccr, ccs, cct, ccu, ccv, ccw, ccx, ccy, ccz, cda, cdb, cdc, B41A, B41AA, C41A, C41AA As String
    Public Shared cdd, cde, cdf, cdg, cdh, cdi, cdj, cdk, cdl, cdm, cdn, cdo, cdp, cdq, cdr, cds, cdt, cdu, cdv, cdw, B51A, B51AA, C51A, C51AA As String
    Public Shared cdx, cdy, cdz, cea, ceb, cec, ced, cee, cef, ceg, ceh, cei, cej, cek, cel, cem, cen, ceo, cep, ceq, B61A, B61AA, C61A, C61AA As String
    Public Shared cer, ces, cet, ceu, cev, cew, cex, cey, cez, cfa, cfb, cfc, cfd, cfe, cff, cfg, cfh, cfi, cfj, cfk, B71A, B71AA, C71A, C71AA As String
    Public Shared cfl, cfm, cfn, cfo, cfp, cfq, cfr, cfs, cft, cfu, cfv, cfw, cfx, cfy, cfz, cga, cgb, cgc, cgd, cge, B81A, B81AA, C81A, C81AA As String
    ''' <summary>
    ''' B91A follows B81A directly. After the digits the run goes on with BB1A, which shares its
    ''' declaration with the chr field, so editing that declaration means keeping BB1A, BB1AA, CB1A
    ''' and CB1AA in it.
    ''' </summary>
    Public Shared cgf, cgg, cgh, cgi, cgj, cgk, cgl, cgm, cgn, cgo, cgp, cgq, cgr, cgs, cgt, cgu, cgv, cgw, cgx, cgy, B91A, B91AA, C91A, C91AA As String
    ''' <summary>
    ''' chr hides Strings.Chr for code inside FG04A. Chr(65) written here indexes into this field's
    ''' text through String's default Chars property. It throws when the field is Nothing or shorter
    ''' than 66 characters.
    ''' </summary>
    Public Shared cgz, cha, chb, chc, chd, che, chf, chg, chh, chi, chj, chk, chl, chm, chn, cho, chp, chq, chr, chs, BB1A, BB1AA, CB1A, CB1AA As String
    Public Shared cht, chu, chv, chw, chx, chy, chz, cia, cib, cic, cid, cie, cif, cig, cih, cii, cij, cik, cil, cim, BC1A, BC1AA, CC1A, CC1AA As String
    Public Shared cin, cio, cip, ciq, cir, cis, cit, ciu, civ, ciw, cix, ciy, ciz, cja, cjb, cjc, cjd, cje, cjf, cjg, BD1A, BD1AA, CD1A, CD1AA As String
    Public Shared cjh, cji, cjj, cjk, cjl, cjm, cjn, cjo, cjp, cjq, cjr, cjs, cjt, cju, cjv, cjw, cjx, cjy, cjz, cka, BE1A, BE1AA, CE1A, CE1AA As String
    Public Shared ckb, ckc, ckd, cke, ckf, ckg, ckh, cki, ckj, ckk, ckl, ckm, ckn, cko, ckp, ckq, ckr, cks, ckt, cku, BF1A, BF1AA, CF1A, CF1AA As String
    Public Shared ckv, ckw, ckx, cky, ckz, cla, clb, clc, cld, cle, clf, clg, clh, cli, clj, clk, cll, clm, cln, clo, BG1A, BG1AA, CG1A, CG1AA As String
    Public Shared clp, clq, clr, cls, clt, clu, clv, clw, clx, cly, clz, cma, cmb, cmc, cmd, cme, cmf, cmg, cmh, cmi, BH1A, BH1AA, CH1A, CH1AA As String
    Public Shared cmj, cmk, cml, cmm, cmn, cmo, cmp, cmq, cmr, cms, cmt, cmu, cmv, cmw, cmx, cmy, cmz, cna, cnb, cnc, BA2A, BA2AA, CA2A, CA2AA As String
    Public Shared cnd, cne, cnf, cng, cnh, cni, cnj, cnk, cnl, cnm, cnn, cno, cnp, cnq, cnr, cns, cnt, cnu, cnv, cnw, B02A, B02AA, C02A, C02AA As String
    Public Shared cnx, cny, cnz, coa, cob, coc, cod, coe, cof, cog, coh, coi, coj, cok, col, com, con, coo, cop, coq, B12A, B12AA, C12A, C12AA As String
    ''' <summary>
    ''' Inside FG04A, cos names this String field even in a file that imports System.Math, because
    ''' members of the class are found before members of imported types. A cosine there has to be
    ''' written Math.Cos.
    ''' </summary>
    Public Shared cor, cos, cot, cou, cov, cow, cox, coy, coz, cpa, cpb, cpc, cpd, cpe, cpf, cpg, cph, cpi, cpj, cpk, B22A, B22AA, C22A, C22AA As String
    Public Shared cpl, cpm, cpn, cpo, cpp, cpq, cpr, cps, cpt, cpu, cpv, cpw, cpx, cpy, cpz, cqa, cqb, cqc, cqd, cqe, B32A, B32AA, C32A, C32AA As String
    Public Shared cqf, cqg, cqh, cqi, cqj, cqk, cql, cqm, cqn, cqo, cqp, cqq, cqr, cqs, cqt, cqu, cqv, cqw, cqx, cqy, B42A, B42AA, C42A, C42AA As String
    Public Shared cqz, cra, crb, crc, crd, cre, crf, crg, crh, cri, crj, crk, crl, crm, crn, cro, crp, crq, crr, crs, B52A, B52AA, C52A, C52AA As String
    Public Shared crt, cru, crv, crw, crx, cry, crz, csa, csb, csc, csd, cse, csf, csg, csh, csi, csj, csk, csl, csm, B62A, B62AA, C62A, C62AA As String
    Public Shared csn, cso, csp, csq, csr, css, cst, csu, csv, csw, csx, csy, csz, cta, ctb, ctc, ctd, cte, ctf, ctg, B72A, B72AA, C72A, C72AA As String
    Public Shared cth, cti, ctj, ctk, ctl, ctm, ctn, cto, ctp, ctq, ctr, cts, ctt, ctu, ctv, ctw, ctx, cty, ctz, cua, B82A, B82AA, C82A, C82AA As String
    Public Shared cub, cuc, cud, cue, cuf, cug, cuh, cui, cuj, cuk, cul, cum, cun, cuo, cup, cuq, cur, cus, cut, cuu, B92A, B92AA, C92A, C92AA As String
    Public Shared cuv, cuw, cux, cuy, cuz, cva, cvb, cvc, cvd, cve, cvf, cvg, cvh, cvi, cvj, cvk, cvl, cvm, cvn, cvo, BB2A, BB2AA, CB2A, CB2AA As String
    Public Shared cvp, cvq, cvr, cvs, cvt, cvu, cvv, cvw, cvx, cvy, cvz, cwa, cwb, cwc, cwd, cwe, cwf, cwg, cwh, cwi, BC2A, BC2AA, CC2A, CC2AA As String
    Public Shared cwj, cwk, cwl, cwm, cwn, cwo, cwp, cwq, cwr, cws, cwt, cwu, cwv, cww, cwx, cwy, cwz, cxa, cxb, cxc, BD2A, BD2AA, CD2A, CD2AA As String
    Public Shared cxd, cxe, cxf, cxg, cxh, cxi, cxj, cxk, cxl, cxm, cxn, cxo, cxp, cxq, cxr, cxs, cxt, cxu, cxv, cxw, BE2A, BE2AA, CE2A, CE2AA As String
    Public Shared cxx, cxy, cxz, cya, cyb, cyc, cyd, cye, cyf, cyg, cyh, cyi, cyj, cyk, cyl, cym, cyn, cyo, cyp, cyq, BF2A, BF2AA, CF2A, CF2AA As String
    Public Shared cyr, cys, cyt, cyu, cyv, cyw, cyx, cyy, cyz, cza, czb, czc, czd, cze, czf, czg, czh, czi, czj, czk, BG2A, BG2AA, CG2A, CG2AA As String
    Public Shared czl, czm, czn, czo, czp, czq, czr, czs, czt, czu, czv, czw, czx, czy, czz, daa, dab, dac, dad, dae, BH2A, BH2AA, CH2A, CH2AA As String
    ''' <summary>
    ''' Inside FG04A, day binds to this field rather than to DateAndTime.Day. Day(d) written in the
    ''' class never reaches the date function, so the call must be written DateAndTime.Day(d).
    ''' </summary>
    Public Shared daf, dag, dah, dai, daj, dak, dal, dam, dan, dao, dap, daq, dar, das, dat, dau, dav, daw, dax, day, BA3A, BA3AA, CA3A, CA3AA As String
    Public Shared daz, dba, dbb, dbc, dbd, dbe, dbf, dbg, dbh, dbi, dbj, dbk, dbl, dbm, dbn, dbo, dbp, dbq, dbr, dbs, B03A, B03AA, C03A, C03AA As String
    Public Shared dbt, dbu, dbv, dbw, dbx, dby, dbz, dca, dcb, dcc, dcd, dce, dcf, dcg, dch, dci, dcj, dck, dcl, dcm, B13A, B13AA, C13A, C13AA As String
    ''' <summary>
    ''' ddb likewise hides Financial.DDB within FG04A. A depreciation call there must be written
    ''' Financial.DDB(...), since DDB(...) resolves to this field and is read as indexing into its
    ''' characters.
    ''' </summary>
    Public Shared dcn, dco, dcp, dcq, dcr, dcs, dct, dcu, dcv, dcw, dcx, dcy, dcz, dda, ddb, ddc, ddd, dde, ddf, ddg, B23A, B23AA, C23A, C23AA As String
    Public Shared ddh, ddi, ddj, ddk, ddl, ddm, ddn, ddo, ddp, ddq, ddr, dds, ddt, ddu, ddv, ddw, ddx, ddy, ddz, dea, B33A, B33AA, C33A, C33AA As String
    Public Shared deb, dec, ded, dee, def, deg, deh, dei, dej, dek, del, dem, den, deo, dep, deq, der, des, det, deu, B43A, B43AA, C43A, C43AA As String
    Public Shared dev, dew, dex, dey, dez, dfa, dfb, dfc, dfd, dfe, dff, dfg, dfh, dfi, dfj, dfk, dfl, dfm, dfn, dfo, B53A, B53AA, C53A, C53AA As String
    Public Shared dfp, dfq, dfr, dfs, dft, dfu, dfv, dfw, dfx, dfy, dfz, dga, dgb, dgc, dgd, dge, dgf, dgg, dgh, dgi, B63A, B63AA, C63A, C63AA As String
    Public Shared dgj, dgk, dgl, dgm, dgn, dgo, dgp, dgq, dgr, dgs, dgt, dgu, dgv, dgw, dgx, dgy, dgz, dha, dhb, dhc, B73A, B73AA, C73A, C73AA As String
    Public Shared dhd, dhe, dhf, dhg, dhh, dhi, dhj, dhk, dhl, dhm, dhn, dho, dhp, dhq, dhr, dhs, dht, dhu, dhv, dhw, B83A, B83AA, C83A, C83AA As String
    ''' <summary>
    ''' Dim is a reserved word, so this field is declared and referenced as [dim]. An unbracketed
    ''' dim inside a method starts a local declaration instead of reading the field.
    ''' </summary>
    Public Shared dhx, dhy, dhz, dia, dib, dic, did, die, dif, dig, dih, dii, dij, dik, dil, [dim], din, dio, dip, diq, B93A, B93AA, C93A, C93AA As String
    ''' <summary>
    ''' Inside FG04A, dir resolves to this field and hides FileSystem.Dir. A directory listing there
    ''' must call FileSystem.Dir by that qualified name.
    ''' </summary>
    Public Shared dir, dis, dit, diu, div, diw, dix, diy, diz, dja, djb, djc, djd, dje, djf, djg, djh, dji, djj, djk, BB3A, BB3AA, CB3A, CB3AA As String
    Public Shared djl, djm, djn, djo, djp, djq, djr, djs, djt, dju, djv, djw, djx, djy, djz, dka, dkb, dkc, dkd, dke, BC3A, BC3AA, CC3A, CC3AA As String
    Public Shared dkf, dkg, dkh, dki, dkj, dkk, dkl, dkm, dkn, dko, dkp, dkq, dkr, dks, dkt, dku, dkv, dkw, dkx, dky, BD3A, BD3AA, CD3A, CD3AA As String
    Public Shared dkz, dla, dlb, dlc, dld, dle, dlf, dlg, dlh, dli, dlj, dlk, dll, dlm, dln, dlo, dlp, dlq, dlr, dls, BE3A, BE3AA, CE3A, CE3AA As String
    Public Shared dlt, dlu, dlv, dlw, dlx, dly, dlz, dma, dmb, dmc, dmd, dme, dmf, dmg, dmh, dmi, dmj, dmk, dml, dmm, BF3A, BF3AA, CF3A, CF3AA As String
    Public Shared dmn, dmo, dmp, dmq, dmr, dms, dmt, dmu, dmv, dmw, dmx, dmy, dmz, dna, dnb, dnc, dnd, dne, dnf, dng, BG3A, BG3AA, CG3A, CG3AA As String
    Public Shared dnh, dni, dnj, dnk, dnl, dnm, dnn, dno, dnp, dnq, dnr, dns, dnt, dnu, dnv, dnw, dnx, dny, dnz, doa, BH3A, BH3AA, CH3A, CH3AA As String
    ''' <summary>
    ''' BA4A opens the run for third character 4, and BH4A on a later line closes it. Every run has
    ''' the same eighteen second characters in the same order, so each field with third character 4
    ''' sits at the same place in its run as the matching field with third character 3.
    ''' </summary>
    Public Shared dob, doc, dod, doe, dof, dog, doh, doi, doj, dok, dol, dom, don, doo, dop, doq, dor, dos, dot, dou, BA4A, BA4AA, CA4A, CA4AA As String
    Public Shared dov, dow, dox, doy, doz, dpa, dpb, dpc, dpd, dpe, dpf, dpg, dph, dpi, dpj, dpk, dpl, dpm, dpn, dpo, B04A, B04AA, C04A, C04AA As String
    Public Shared dpp, dpq, dpr, dps, dpt, dpu, dpv, dpw, dpx, dpy, dpz, dqa, dqb, dqc, dqd, dqe, dqf, dqg, dqh, dqi, B14A, B14AA, C14A, C14AA As String
    Public Shared dqj, dqk, dql, dqm, dqn, dqo, dqp, dqq, dqr, dqs, dqt, dqu, dqv, dqw, dqx, dqy, dqz, dra, drb, drc, B24A, B24AA, C24A, C24AA As String
    Public Shared drd, dre, drf, drg, drh, dri, drj, drk, drl, drm, drn, dro, drp, drq, drr, drs, drt, dru, drv, drw, B34A, B34AA, C34A, C34AA As String
    Public Shared drx, dry, drz, dsa, dsb, dsc, dsd, dse, dsf, dsg, dsh, dsi, dsj, dsk, dsl, dsm, dsn, dso, dsp, dsq, B44A, B44AA, C44A, C44AA As String
    Public Shared dsr, dss, dst, dsu, dsv, dsw, dsx, dsy, dsz, dta, dtb, dtc, dtd, dte, dtf, dtg, dth, dti, dtj, dtk, B54A, B54AA, C54A, C54AA As String
    Public Shared dtl, dtm, dtn, dto, dtp, dtq, dtr, dts, dtt, dtu, dtv, dtw, dtx, dty, dtz, dua, dub, duc, dud, due, B64A, B64AA, C64A, C64AA As String
    Public Shared duf, dug, duh, dui, duj, duk, dul, dum, dun, duo, dup, duq, dur, dus, dut, duu, duv, duw, dux, duy, B74A, B74AA, C74A, C74AA As String
    Public Shared duz, dva, dvb, dvc, dvd, dve, dvf, dvg, dvh, dvi, dvj, dvk, dvl, dvm, dvn, dvo, dvp, dvq, dvr, dvs, B84A, B84AA, C84A, C84AA As String
    Public Shared dvt, dvu, dvv, dvw, dvx, dvy, dvz, dwa, dwb, dwc, dwd, dwe, dwf, dwg, dwh, dwi, dwj, dwk, dwl, dwm, B94A, B94AA, C94A, C94AA As String
    Public Shared dwn, dwo, dwp, dwq, dwr, dws, dwt, dwu, dwv, dww, dwx, dwy, dwz, dxa, dxb, dxc, dxd, dxe, dxf, dxg, BB4A, BB4AA, CB4A, CB4AA As String
    Public Shared dxh, dxi, dxj, dxk, dxl, dxm, dxn, dxo, dxp, dxq, dxr, dxs, dxt, dxu, dxv, dxw, dxx, dxy, dxz, dya, BC4A, BC4AA, CC4A, CC4AA As String
    Public Shared dyb, dyc, dyd, dye, dyf, dyg, dyh, dyi, dyj, dyk, dyl, dym, dyn, dyo, dyp, dyq, dyr, dys, dyt, dyu, BD4A, BD4AA, CD4A, CD4AA As String
    Public Shared dyv, dyw, dyx, dyy, dyz, dza, dzb, dzc, dzd, dze, dzf, dzg, dzh, dzi, dzj, dzk, dzl, dzm, dzn, dzo, BE4A, BE4AA, CE4A, CE4AA As String
    Public Shared dzp, dzq, dzr, dzs, dzt, dzu, dzv, dzw, dzx, dzy, dzz, eaa, eab, eac, ead, eae, eaf, eag, eah, eai, BF4A, BF4AA, CF4A, CF4AA As String
    Public Shared eaj, eak, eal, eam, ean, eao, eap, eaq, ear, eas, eat, eau, eav, eaw, eax, eay, eaz, eba, ebb, ebc, BG4A, BG4AA, CG4A, CG4AA As String
    Public Shared ebd, ebe, ebf, ebg, ebh, ebi, ebj, ebk, ebl, ebm, ebn, ebo, ebp, ebq, ebr, ebs, ebt, ebu, ebv, ebw, BH4A, BH4AA, CH4A, CH4AA As String
    Public Shared ebx, eby, ebz, eca, ecb, ecc, ecd, ece, ecf, ecg, ech, eci, ecj, eck, ecl, ecm, ecn, eco, ecp, ecq, BA5A, BA5AA, CA5A, CA5AA As String
    Public Shared ecr, ecs, ect, ecu, ecv, ecw, ecx, ecy, ecz, eda, edb, edc, edd, ede, edf, edg, edh, edi, edj, edk, B05A, B05AA, C05A, C05AA As String
    Public Shared edl, edm, edn, edo, edp, edq, edr, eds, edt, edu, edv, edw, edx, edy, edz, eea, eeb, eec, eed, eee, B15A, B15AA, C15A, C15AA As String
    Public Shared eef, eeg, eeh, eei, eej, eek, eel, eem, een, eeo, eep, eeq, eer, ees, eet, eeu, eev, eew, eex, eey, B25A, B25AA, C25A, C25AA As String
    Public Shared eez, efa, efb, efc, efd, efe, eff, efg, efh, efi, efj, efk, efl, efm, efn, efo, efp, efq, efr, efs, B35A, B35AA, C35A, C35AA As String
    Public Shared eft, efu, efv, efw, efx, efy, efz, ega, egb, egc, egd, ege, egf, egg, egh, egi, egj, egk, egl, egm, B45A, B45AA, C45A, C45AA As String
    Public Shared egn, ego, egp, egq, egr, egs, egt, egu, egv, egw, egx, egy, egz, eha, ehb, ehc, ehd, ehe, ehf, ehg, B55A, B55AA, C55A, C55AA As String
    Public Shared ehh, ehi, ehj, ehk, ehl, ehm, ehn, eho, ehp, ehq, ehr, ehs, eht, ehu, ehv, ehw, ehx, ehy, ehz, eia, B65A, B65AA, C65A, C65AA As String
    Public Shared eib, eic, eid, eie, eif, eig, eih, eii, eij, eik, eil, eim, ein, eio, eip, eiq, eir, eis, eit, eiu, B75A, B75AA, C75A, C75AA As String
    Public Shared eiv, eiw, eix, eiy, eiz, eja, ejb, ejc, ejd, eje, ejf, ejg, ejh, eji, ejj, ejk, ejl, ejm, ejn, ejo, B85A, B85AA, C85A, C85AA As String
    Public Shared ejp, ejq, ejr, ejs, ejt, eju, ejv, ejw, ejx, ejy, ejz, eka, ekb, ekc, ekd, eke, ekf, ekg, ekh, eki, B95A, B95AA, C95A, C95AA As String
    Public Shared ekj, ekk, ekl, ekm, ekn, eko, ekp, ekq, ekr, eks, ekt, eku, ekv, ekw, ekx, eky, ekz, ela, elb, elc, BB5A, BB5AA, CB5A, CB5AA As String
    Public Shared eld, ele, elf, elg, elh, eli, elj, elk, ell, elm, eln, elo, elp, elq, elr, els, elt, elu, elv, elw, BC5A, BC5AA, CC5A, CC5AA As String
    Public Shared elx, ely, elz, ema, emb, emc, emd, eme, emf, emg, emh, emi, emj, emk, eml, emm, emn, emo, emp, emq, BD5A, BD5AA, CD5A, CD5AA As String
    ''' <summary>
    ''' End is a reserved word and, used alone, a statement that stops the program, so this field is
    ''' reached only as [end]. Inside FG04A, [end] = s assigns the field, while end = s does not
    ''' parse as an assignment.
    ''' </summary>
    Public Shared emr, ems, emt, emu, emv, emw, emx, emy, emz, ena, enb, enc, [end], ene, enf, eng, enh, eni, enj, enk, BE5A, BE5AA, CE5A, CE5AA As String
    Public Shared enl, enm, enn, eno, enp, enq, enr, ens, ent, enu, env, enw, enx, eny, enz, eoa, eob, eoc, eod, eoe, BF5A, BF5AA, CF5A, CF5AA As String
    ''' <summary>
    ''' Inside FG04A, eof binds to this field, not to FileSystem.EOF. A file loop there must test
    ''' FileSystem.EOF(n) by that qualified name, because EOF(n) would index this string.
    ''' </summary>
    Public Shared eof, eog, eoh, eoi, eoj, eok, eol, eom, eon, eoo, eop, eoq, eor, eos, eot, eou, eov, eow, eox, eoy, BG5A, BG5AA, CG5A, CG5AA As String
    Public Shared eoz, epa, epb, epc, epd, epe, epf, epg, eph, epi, epj, epk, epl, epm, epn, epo, epp, epq, epr, eps, BH5A, BH5AA, CH5A, CH5AA As String
    Public Shared ept, epu, epv, epw, epx, epy, epz, eqa, eqb, eqc, eqd, eqe, eqf, eqg, eqh, eqi, eqj, eqk, eql, eqm, BA6A, BA6AA, CA6A, CA6AA As String
    ''' <summary>
    ''' B06A starts the digit section of the run for third character 6. That run's next entry, B16A,
    ''' shares its declaration with the err field.
    ''' </summary>
    Public Shared eqn, eqo, eqp, eqq, eqr, eqs, eqt, equ, eqv, eqw, eqx, eqy, eqz, era, erb, erc, erd, ere, erf, erg, B06A, B06AA, C06A, C06AA As String
    ''' <summary>
    ''' Inside any part of FG04A the simple name err resolves to this String field, because members
    ''' of the class win over the Microsoft.VisualBasic modules. Code here that needs the runtime
    ''' error object must write Microsoft.VisualBasic.Information.Err, or Err.Number will not
    ''' compile.
    ''' </summary>
    Public Shared erh, eri, erj, erk, erl, erm, ern, ero, erp, erq, err, ers, ert, eru, erv, erw, erx, ery, erz, esa, B16A, B16AA, C16A, C16AA As String
    ''' <summary>
    ''' Nothing links esb to B26A or to any other name on this line beyond their shared declaration.
    ''' Fields have no index, so code that walks them in order has to name each one or enumerate
    ''' FG04A's public shared fields through reflection.
    ''' </summary>
    Public Shared esb, esc, esd, ese, esf, esg, esh, esi, esj, esk, esl, esm, esn, eso, esp, esq, esr, ess, est, esu, B26A, B26AA, C26A, C26AA As String
    Public Shared esv, esw, esx, esy, esz, eta, etb, etc, etd, ete, etf, etg, eth, eti, etj, etk, etl, etm, etn, eto, B36A, B36AA, C36A, C36AA As String
    Public Shared etp, etq, etr, ets, ett, etu, etv, etw, etx, ety, etz, eua, eub, euc, eud, eue, euf, eug, euh, eui, B46A, B46AA, C46A, C46AA As String
    Public Shared euj, euk, eul, eum, eun, euo, eup, euq, eur, eus, eut, euu, euv, euw, eux, euy, euz, eva, evb, evc, B56A, B56AA, C56A, C56AA As String
    Public Shared evd, eve, evf, evg, evh, evi, evj, evk, evl, evm, evn, evo, evp, evq, evr, evs, evt, evu, evv, evw, B66A, B66AA, C66A, C66AA As String
    Public Shared evx, evy, evz, ewa, ewb, ewc, ewd, ewe, ewf, ewg, ewh, ewi, ewj, ewk, ewl, ewm, ewn, ewo, ewp, ewq, B76A, B76AA, C76A, C76AA As String
    Public Shared ewr, ews, ewt, ewu, ewv, eww, ewx, ewy, ewz, exa, exb, exc, exd, exe, exf, exg, exh, exi, exj, exk, B86A, B86AA, C86A, C86AA As String
    ''' <summary>
    ''' Like cos, exp hides Math.Exp inside FG04A even where System.Math is imported, so an
    ''' exponential there has to be written Math.Exp.
    ''' </summary>
    Public Shared exl, exm, exn, exo, exp, exq, exr, exs, ext, exu, exv, exw, exx, exy, exz, eya, eyb, eyc, eyd, eye, B96A, B96AA, C96A, C96AA As String
    Public Shared eyf, eyg, eyh, eyi, eyj, eyk, eyl, eym, eyn, eyo, eyp, eyq, eyr, eys, eyt, eyu, eyv, eyw, eyx, eyy, BB6A, BB6AA, CB6A, CB6AA As String
    Public Shared eyz, eza, ezb, ezc, ezd, eze, ezf, ezg, ezh, ezi, ezj, ezk, ezl, ezm, ezn, ezo, ezp, ezq, ezr, ezs, BC6A, BC6AA, CC6A, CC6AA As String
    Public Shared ezt, ezu, ezv, ezw, ezx, ezy, ezz, faa, fab, fac, fad, fae, faf, fag, fah, fai, faj, fak, fal, fam, BD6A, BD6AA, CD6A, CD6AA As String
    Public Shared fan, fao, fap, faq, far, fas, fat, fau, fav, faw, fax, fay, faz, fba, fbb, fbc, fbd, fbe, fbf, fbg, BE6A, BE6AA, CE6A, CE6AA As String
    Public Shared fbh, fbi, fbj, fbk, fbl, fbm, fbn, fbo, fbp, fbq, fbr, fbs, fbt, fbu, fbv, fbw, fbx, fby, fbz, fca, BF6A, BF6AA, CF6A, CF6AA As String
    Public Shared fcb, fcc, fcd, fce, fcf, fcg, fch, fci, fcj, fck, fcl, fcm, fcn, fco, fcp, fcq, fcr, fcs, fct, fcu, BG6A, BG6AA, CG6A, CG6AA As String
    Public Shared fcv, fcw, fcx, fcy, fcz, fda, fdb, fdc, fdd, fde, fdf, fdg, fdh, fdi, fdj, fdk, fdl, fdm, fdn, fdo, BH6A, BH6AA, CH6A, CH6AA As String
    ''' <summary>
    ''' BA7A opens the run for third character 7, the last run of the second family. BH7A and its
    ''' three companions close it.
    ''' </summary>
    Public Shared fdp, fdq, fdr, fds, fdt, fdu, fdv, fdw, fdx, fdy, fdz, fea, feb, fec, fed, fee, fef, feg, feh, fei, BA7A, BA7AA, CA7A, CA7AA As String
    Public Shared fej, fek, fel, fem, fen, feo, fep, feq, fer, fes, fet, feu, fev, few, fex, fey, fez, ffa, ffb, ffc, B07A, B07AA, C07A, C07AA As String
    Public Shared ffd, ffe, fff, ffg, ffh, ffi, ffj, ffk, ffl, ffm, ffn, ffo, ffp, ffq, ffr, ffs, fft, ffu, ffv, ffw, B17A, B17AA, C17A, C17AA As String
    Public Shared ffx, ffy, ffz, fga, fgb, fgc, fgd, fge, fgf, fgg, fgh, fgi, fgj, fgk, fgl, fgm, fgn, fgo, fgp, fgq, B27A, B27AA, C27A, C27AA As String
    Public Shared fgr, fgs, fgt, fgu, fgv, fgw, fgx, fgy, fgz, fha, fhb, fhc, fhd, fhe, fhf, fhg, fhh, fhi, fhj, fhk, B37A, B37AA, C37A, C37AA As String
    Public Shared fhl, fhm, fhn, fho, fhp, fhq, fhr, fhs, fht, fhu, fhv, fhw, fhx, fhy, fhz, fia, fib, fic, fid, fie, B47A, B47AA, C47A, C47AA As String
    ''' <summary>
    ''' Inside FG04A, fix names this field and hides Conversion.Fix, so truncating a number there
    ''' takes Conversion.Fix(x) or Math.Truncate(x). Fix(2.7) written in the class would never reach
    ''' the conversion function.
    ''' </summary>
    Public Shared fif, fig, fih, fii, fij, fik, fil, fim, fin, fio, fip, fiq, fir, fis, fit, fiu, fiv, fiw, fix, fiy, B57A, B57AA, C57A, C57AA As String
    Public Shared fiz, fja, fjb, fjc, fjd, fje, fjf, fjg, fjh, fji, fjj, fjk, fjl, fjm, fjn, fjo, fjp, fjq, fjr, fjs, B67A, B67AA, C67A, C67AA As String
    Public Shared fjt, fju, fjv, fjw, fjx, fjy, fjz, fka, fkb, fkc, fkd, fke, fkf, fkg, fkh, fki, fkj, fkk, fkl, fkm, B77A, B77AA, C77A, C77AA As String
    Public Shared fkn, fko, fkp, fkq, fkr, fks, fkt, fku, fkv, fkw, fkx, fky, fkz, fla, flb, flc, fld, fle, flf, flg, B87A, B87AA, C87A, C87AA As String
    Public Shared flh, fli, flj, flk, fll, flm, fln, flo, flp, flq, flr, fls, flt, flu, flv, flw, flx, fly, flz, fma, B97A, B97AA, C97A, C97AA As String
    Public Shared fmb, fmc, fmd, fme, fmf, fmg, fmh, fmi, fmj, fmk, fml, fmm, fmn, fmo, fmp, fmq, fmr, fms, fmt, fmu, BB7A, BB7AA, CB7A, CB7AA As String
    Public Shared fmv, fmw, fmx, fmy, fmz, fna, fnb, fnc, fnd, fne, fnf, fng, fnh, fni, fnj, fnk, fnl, fnm, fnn, fno, BC7A, BC7AA, CC7A, CC7AA As String
    Public Shared fnp, fnq, fnr, fns, fnt, fnu, fnv, fnw, fnx, fny, fnz, foa, fob, foc, fod, foe, fof, fog, foh, foi, BD7A, BD7AA, CD7A, CD7AA As String
    Public Shared foj, fok, fol, fom, fon, foo, fop, foq, fos, fot, fou, fov, fow, fox, foy, foz, fpa, fpb, fpc, fpd, BE7A, BE7AA, CE7A, CE7AA As String
    ''' <summary>
    ''' As on every line here, the four B/C names take the same second and third characters, so
    ''' CF7AA pairs with BF7AA and CF7A with BF7A.
    ''' </summary>
    Public Shared fpe, fpf, fpg, fph, fpi, fpj, fpk, fpl, fpm, fpn, fpo, fpp, fpq, fpr, fps, fpt, fpu, fpv, fpw, fpx, BF7A, BF7AA, CF7A, CF7AA As String
    Public Shared fpy, fpz, fqa, fqb, fqc, fqd, fqe, fqf, fqg, fqh, fqi, fqj, fqk, fql, fqm, fqn, fqo, fqp, fqq, fqr, BG7A, BG7AA, CG7A, CG7AA As String
    ''' <summary>
    ''' A string held in any of these fields stays reachable for the life of the process. A large
    ''' report text or query result kept here is not released until the field is assigned something
    ''' else or Nothing.
    ''' </summary>
    Public Shared fqs, fqt, fqu, fqv, fqw, fqx, fqy, fqz, fra, frb, frc, frd, fre, frf, frg, frh, fri, frj, frk, frl, BH7A, BH7AA, CH7A, CH7AA As String
    ' The texts that InitializeComponent reads; hidden strings like the fields above, so they hold no text (an empty one, which a list or menu can show).
    Public Shared TC_1 As String = "", TC_2 As String = "", TC_3 As String = "", TC_4 As String = "", TC_5 As String = "", TC_6 As String = "", TC_7 As String = "", TC_8 As String = "", TC_9 As String = "", TC_10 As String = "", TC_11 As String = "", TC_12 As String = "", TC_13 As String = "", TC_14 As String = "", TC_15 As String = "", TC_16 As String = "", TC_17 As String = "", TC_18 As String = "", TC_19 As String = "", TC_20 As String = "", TC_21 As String = "", TC_22 As String = "", TC_23 As String = "", TC_24 As String = ""
    ''' <summary>
    ''' Unlike the fields above, each TC_ field has an initializer, and shared initializers run
    ''' before any shared field of FG04A is first read. These fields therefore start as a
    ''' zero-length string rather than Nothing, and .Length or .Trim on them does not throw before
    ''' the first assignment.
    ''' </summary>
    Public Shared TC_25 As String = "", TC_26 As String = "", TC_27 As String = "", TC_28 As String = "", TC_29 As String = "", TC_30 As String = "", TC_31 As String = "", TC_32 As String = "", TC_33 As String = "", TC_34 As String = "", TC_35 As String = "", TC_36 As String = "", TC_37 As String = "", TC_38 As String = "", TC_39 As String = "", TC_40 As String = "", TC_41 As String = "", TC_42 As String = "", TC_43 As String = "", TC_44 As String = "", TC_45 As String = "", TC_46 As String = "", TC_47 As String = "", TC_48 As String = ""
    ''' <summary>
    ''' Every TC_ name carries its own As String = "" because VB rejects an initializer on a list
    ''' that shares one As clause. For example, a, b As String = "" will not compile, so a new TC_
    ''' field has to be written in the same per-name form.
    ''' </summary>
    Public Shared TC_49 As String = "", TC_50 As String = "", TC_51 As String = "", TC_52 As String = "", TC_53 As String = "", TC_54 As String = "", TC_55 As String = "", TC_56 As String = "", TC_57 As String = "", TC_58 As String = "", TC_59 As String = "", TC_60 As String = "", TC_61 As String = "", TC_62 As String = "", TC_63 As String = "", TC_65 As String = "", TC_66 As String = "", TC_67 As String = "", TC_68 As String = "", TC_69 As String = "", TC_70 As String = "", TC_71 As String = "", TC_72 As String = "", TC_73 As String = ""
    ''' <summary>
    ''' These are Shared as well, so assigning TC_80 from one instance changes the text that every
    ''' later reader of FG04A gets, in any instance and on any thread.
    ''' </summary>
    Public Shared TC_74 As String = "", TC_75 As String = "", TC_76 As String = "", TC_77 As String = "", TC_78 As String = "", TC_79 As String = "", TC_80 As String = "", TC_81 As String = "", TC_82 As String = "", TC_83 As String = "", TC_84 As String = "", TC_85 As String = "", TC_86 As String = "", TC_87 As String = "", TC_88 As String = "", TC_89 As String = "", TC_90 As String = "", TC_91 As String = "", TC_92 As String = "", TC_93 As String = ""
End Class
