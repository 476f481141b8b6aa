/*
 * Moves income, asset and liability figures between the DFS-side nodes and the CIS worksheet
 * nodes, all through the single ICISProvider held in cis_. Income export reads annual amounts from
 * the TaxItems items, writes rounded weekly figures into the n1 attachment nodes, and rolls them
 * up into FICA, NJ and FED totals. Income import does the reverse and converts each period amount
 * back to an annual figure. Asset and liability transfers parse each group's XML node value and
 * write one item per child. Export fills each group's main list first and then its "more" list,
 * using per-group GroupItem counters that must be built by initCounters before a transfer and
 * cleared by resetCounters afterwards.
 */
using System;
using System.Collections.Generic;
using System.Xml;
using CISDATAPROVIDERLib;
using ElbeZa.CDF.Enum;

namespace ElbeZa.CDF
{
    /// <summary>
    /// Holds no data of its own beyond lookup tables and per-run counters; every value it reads or
    /// writes lives in the provider's node tree, addressed by slash-separated paths and "name=" or
    /// "id=" criteria.
    /// </summary>
    public class ExportImport
    {
        /// <summary>
        /// The only route to the data: every read, node creation, removal and property write in
        /// this class goes through this provider.
        /// </summary>
        private CISDATAPROVIDERLib.ICISProvider cis_;

        //running income totals per side
        private double custodialAmount;
        /// <summary>
        /// Together with custodialAmount above, a running sum of rounded annual income that
        /// setIncomeToCIS adds to, choosing the side by the target path prefix; nothing here resets
        /// either field, so they keep growing across calls on the same instance.
        /// </summary>
        private double nonCustodialAmount;

        //contains the xml tag of the worksheet to be used as the key in a hashtable
        private Dictionary<CDFEnum.AssetGroup, string> AssetIds = new Dictionary<CDFEnum.AssetGroup, string>();

        //contains the xml tag of the worksheet used as the key for a hashtable
        private Dictionary<CDFEnum.LibilityGroup, string> LiabilitiesIds = new Dictionary<CDFEnum.LibilityGroup, string>();

        //keeps track of child node names that will hold more data in an dataset item.
        private List<string> deletedMores = new List<string>();

        //keeps track of child node names in an dataset item.
        private List<string> deletedMains = new List<string>();

        //hold the info about an asset group
        private Dictionary<CDFEnum.AssetGroup, GroupItem> assetGroup = new Dictionary<CDFEnum.AssetGroup, GroupItem>();

        //hold the info about a liability group
        private Dictionary<CDFEnum.LibilityGroup, GroupItem> liabGroup = new Dictionary<CDFEnum.LibilityGroup, GroupItem>();

        /// <summary>
        /// Fills the group-to-tag tables once per instance; the GroupItem counters are not built
        /// here but per transfer by initCounters.
        /// </summary>
        public ExportImport(CISDATAPROVIDERLib.ICISProvider cis)
        {
            //passing by reference, deal carefully
            this.cis_ = cis;
            
            // AssetIds and LiabilitiesIds must be filled before any Clear or export call, because
            // those look up tags by casting loop indexes and group ids to the enums.
            initAssetGroup();
            initLiabilityGroup();

        }

        /// <summary>
        /// Builds a fresh GroupItem for every asset and liability group, passing the group id and
        /// two limits (main list and "more" list) that the fullness checks in addCisAsset and
        /// addCisLiabilities depend on.
        /// </summary>
        private void initCounters()
        {
            // The second and third arguments are the main and "more" limits for the group;
            // changing them changes how many items land in each CIS list and how many main items
            // import keeps when a "more" list has entries.
            newAssetGroup(CDFEnum.AssetGroup.realProperty, 3,6);
            newAssetGroup(CDFEnum.AssetGroup.bankAccounts, 3,6);
            newAssetGroup(CDFEnum.AssetGroup.vehicles, 4,7);
            newAssetGroup(CDFEnum.AssetGroup.tangiblePersonalProperty, 5,9);
            newAssetGroup(CDFEnum.AssetGroup.stocksAndBonds, 4,7);
            newAssetGroup(CDFEnum.AssetGroup.pension, 4,7);
            newAssetGroup(CDFEnum.AssetGroup.ira, 2,4);
            newAssetGroup(CDFEnum.AssetGroup.business, 3,5);
            newAssetGroup(CDFEnum.AssetGroup.lifeInsurance, 3,5);
            newAssetGroup(CDFEnum.AssetGroup.loansReceivable, 2,4);
            newAssetGroup(CDFEnum.AssetGroup.other, 3,5);

            // Liability groups get their own counter table, so an asset and a liability with the
            // same numeric group id do not share counts.
            newLiabGroup(CDFEnum.LibilityGroup.realEstate,5,8);
            newLiabGroup(CDFEnum.LibilityGroup.longtermDebts,5,8);
            newLiabGroup(CDFEnum.LibilityGroup.shorttermDebts,5,8);
            newLiabGroup(CDFEnum.LibilityGroup.revolvingCharges,7,12);
        }

        //adds new group item
        private void newAssetGroup(CDFEnum.AssetGroup groupId, int maxMain, int maxMore)
        {
            // Dictionary.Add throws on a duplicate key, so calling initCounters twice without
            // resetCounters in between raises an ArgumentException.
            GroupItem g = new GroupItem ((int)groupId,maxMain, maxMore);
            assetGroup.Add(groupId, g);
        }

        private void newLiabGroup(CDFEnum.LibilityGroup groupId, int maxMain, int maxMore)
        {
            GroupItem g = new GroupItem ((int)groupId,maxMain, maxMore);
            liabGroup.Add(groupId, g);
        }

        /// <summary>
        /// Empties both counter tables so the next initCounters can add the same keys again and
        /// every transfer starts with fresh counts.
        /// </summary>
        private void resetCounters()
        {
            assetGroup.Clear();
            liabGroup.Clear();
        }

        /// <summary>
        /// Copies each income item from TaxItems into its CIS attachment node, one setIncomeToCIS
        /// call per item and side, and writes the subtotals and the gross taxable figures. Returns
        /// 0 both when TaxItems is missing and after a full run.
        /// </summary>
        public int ExportIncomeToCIS()
        {
            string CUST_RC = "payor";
            string NONC_RC= "receiver";

            string attachUri = @"worksheet_attachments/n1_attach/";
            string taxItemUri  = @"dfs/taxAnalysis/TaxItems";
            string custFicaUri = attachUri + @"custodial_fica/";
            string nonCustFicaUri = attachUri + @"non_custodial_fica/";
            string custNJUri = attachUri + @"custodial_nj/";
            string nonCustNJUri = attachUri + @"non_custodial_nj/" ;
            string custFedUri = attachUri + @"custodial_fed/";
            string nonCustFedUri = attachUri + @"non_custodial_fed/";

            // The payor flag decides which TaxItems column belongs to the custodial side.
            string payorFlag = getPayorFlag();

            // With flag "2" the roles swap, so custodial rows read the "receiver" column and
            // non-custodial rows read "payor"; any other value, including null, keeps custodial as
            // payor.
            if (payorFlag == "2")
            {
                CUST_RC = "receiver";
                NONC_RC= "payor";
            }


            //TaxItems node
            if (cis_.isNodeExist(taxItemUri) == 0)
            {
                // isNodeExist returning 0 means the node is absent; nothing is written in that
                // case, not even zero totals.
                return 0;
            }

            //for total computation
            double custSub = 0;
            // These subtotals add up the rounded weekly amounts that setIncomeToCIS returns, not
            // annual figures, so every total written below is a sum of per-item weekly values.
            double nonCustSub = 0;
            double custNJSub = 0;
            double nonCustNJSub = 0;
            double custFedSub = 0;
            double nonCustFedSub = 0;
            double custNJTotal = 0;

            //Custodial FICA income. CDF -> CIS
            custSub += setIncomeToCIS(custFicaUri + @"salaries", "", taxItemUri, CUST_RC, CDFEnum.DataItem.salaries.ToString("D"));
            custSub += setIncomeToCIS(custFicaUri + @"business", "", taxItemUri, CUST_RC, CDFEnum.DataItem.business.ToString("D"));
            custSub += setIncomeToCIS(custFicaUri + @"bonuses_royalties", "", taxItemUri, CUST_RC, CDFEnum.DataItem.bonuses.ToString("D"));
            custSub += setIncomeToCIS(custFicaUri + @"overtime_parttimepay", "", taxItemUri, CUST_RC, CDFEnum.DataItem.overtime.ToString("D"));
            custSub += setIncomeToCIS(custFicaUri + @"imputed_income", "", taxItemUri, CUST_RC, CDFEnum.DataItem.imputed.ToString("D"));
            // The FICA weekly_total holds only the five FICA items for that side.
            cis_.setNodePropertyValue(custFicaUri, "weekly_total", custSub.ToString());

            //NonCustodial FICA income. CDF -> CIS
            nonCustSub += setIncomeToCIS(nonCustFicaUri + @"salaries", "", taxItemUri, NONC_RC, CDFEnum.DataItem.salaries.ToString("D"));
            nonCustSub += setIncomeToCIS(nonCustFicaUri + @"business", "", taxItemUri, NONC_RC, CDFEnum.DataItem.business.ToString("D"));
            nonCustSub += setIncomeToCIS(nonCustFicaUri + @"bonuses_royalties", "", taxItemUri, NONC_RC, CDFEnum.DataItem.bonuses.ToString("D"));
            nonCustSub += setIncomeToCIS(nonCustFicaUri + @"overtime_parttimepay", "", taxItemUri, NONC_RC, CDFEnum.DataItem.overtime.ToString("D"));
            nonCustSub += setIncomeToCIS(nonCustFicaUri + @"imputed_income", "", taxItemUri, NONC_RC, CDFEnum.DataItem.imputed.ToString("D"));
            cis_.setNodePropertyValue(nonCustFicaUri, "weekly_total", nonCustSub.ToString());


            //Custodial NJ income. CDF -> CIS
            custNJSub += setIncomeToCIS(custNJUri + @"property_gains", "", taxItemUri, CUST_RC, CDFEnum.DataItem.propertyGains.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"interests_and_divedends", "", taxItemUri, CUST_RC, CDFEnum.DataItem.interestAndDividends.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"rents", "", taxItemUri, CUST_RC, CDFEnum.DataItem.rents.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"alimony_received", "", taxItemUri, CUST_RC, CDFEnum.DataItem.alimony.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"trust_annuities", "", taxItemUri, CUST_RC, CDFEnum.DataItem.trustAnnuities.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"life_ins_contracts", "", taxItemUri, CUST_RC, CDFEnum.DataItem.lifeInsContracts.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"retirement_plan_distributions", "", taxItemUri, CUST_RC, CDFEnum.DataItem.retirement.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"personal_injury", "", taxItemUri, CUST_RC, CDFEnum.DataItem.personalInjury.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"decedent_estate_interest", "", taxItemUri, CUST_RC, CDFEnum.DataItem.decedentEstate.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"disability_grants", "", taxItemUri, CUST_RC, CDFEnum.DataItem.disabilityGrants.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"profit_sharing", "", taxItemUri, CUST_RC, CDFEnum.DataItem.profitSharing.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"gambling_winnings", "", taxItemUri, CUST_RC, CDFEnum.DataItem.gamblingWinnings.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"capital_assets", "", taxItemUri, CUST_RC, CDFEnum.DataItem.capitalAssets.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"tax_credit_rebates", "", taxItemUri, CUST_RC, CDFEnum.DataItem.taxCreditRebates.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"cash_payment", "", taxItemUri, CUST_RC, CDFEnum.DataItem.cashPayment.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"in_kind_benefits", "", taxItemUri, CUST_RC, CDFEnum.DataItem.inKind.ToString("D"));
            custNJSub += setIncomeToCIS(custNJUri + @"other_taxable_income", "", taxItemUri, CUST_RC, CDFEnum.DataItem.otherTaxableIncome.ToString("D"));

            // The NJ totals are cumulative: weekly_total is NJ items plus FICA, and fica_total
            // repeats the FICA subtotal. For example, FICA 500 and NJ items 100 give weekly_total
            // 600 and fica_total 500.
            custNJTotal = custNJSub + custSub;
            cis_.setNodePropertyValue(custNJUri, "weekly_total", custNJTotal.ToString());
            cis_.setNodePropertyValue(custNJUri, "fica_total", custSub.ToString());

            //NonCustodial NJ income. CDF -> CIS
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"property_gains", "", taxItemUri, NONC_RC, CDFEnum.DataItem.propertyGains.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"interests_and_divedends", "", taxItemUri, NONC_RC, CDFEnum.DataItem.interestAndDividends.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"rents", "", taxItemUri, NONC_RC, CDFEnum.DataItem.rents.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"alimony_received", "", taxItemUri, NONC_RC, CDFEnum.DataItem.alimony.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"trust_annuities", "", taxItemUri, NONC_RC, CDFEnum.DataItem.trustAnnuities.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"life_ins_contracts", "", taxItemUri, NONC_RC, CDFEnum.DataItem.lifeInsContracts.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"retirement_plan_distributions", "", taxItemUri, NONC_RC, CDFEnum.DataItem.retirement.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"personal_injury", "", taxItemUri, NONC_RC, CDFEnum.DataItem.personalInjury.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"decedent_estate_interest", "", taxItemUri, NONC_RC, CDFEnum.DataItem.decedentEstate.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"disability_grants", "", taxItemUri, NONC_RC, CDFEnum.DataItem.disabilityGrants.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"profit_sharing", "", taxItemUri, NONC_RC, CDFEnum.DataItem.profitSharing.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"gambling_winnings", "", taxItemUri, NONC_RC, CDFEnum.DataItem.gamblingWinnings.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"capital_assets", "", taxItemUri, NONC_RC, CDFEnum.DataItem.capitalAssets.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"tax_credit_rebates", "", taxItemUri, NONC_RC, CDFEnum.DataItem.taxCreditRebates.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"cash_payment", "", taxItemUri, NONC_RC, CDFEnum.DataItem.cashPayment.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"in_kind_benefits", "", taxItemUri, NONC_RC, CDFEnum.DataItem.inKind.ToString("D"));
            nonCustNJSub += setIncomeToCIS(nonCustNJUri + @"other_taxable_income", "", taxItemUri, NONC_RC, CDFEnum.DataItem.otherTaxableIncome.ToString("D"));

            // custNJTotal is reused here to hold the non-custodial NJ plus FICA sum; the value
            // written below is the non-custodial one.
            custNJTotal = nonCustNJSub + nonCustSub;
            cis_.setNodePropertyValue(nonCustNJUri, "weekly_total", custNJTotal.ToString());
            cis_.setNodePropertyValue(nonCustNJUri, "fica_total", nonCustSub.ToString());

            //Custodial FED income. CDF -> CIS
            custFedSub += setIncomeToCIS(custFedUri + @"social_security_retirement", "", taxItemUri, CUST_RC, CDFEnum.DataItem.ssRetirement.ToString("D"));
            custFedSub += setIncomeToCIS(custFedUri + @"social_security_disability", "", taxItemUri, CUST_RC, CDFEnum.DataItem.ssSiibilitu.ToString("D"));
            custFedSub += setIncomeToCIS(custFedUri + @"railroad_ret_benefits", "", taxItemUri, CUST_RC, CDFEnum.DataItem.railroadRetirement.ToString("D"));
            custFedSub += setIncomeToCIS(custFedUri + @"death_benefits", "", taxItemUri, CUST_RC, CDFEnum.DataItem.deathBenefits.ToString("D"));
            custFedSub += setIncomeToCIS(custFedUri + @"nj_lottery_winnings", "", taxItemUri, CUST_RC, CDFEnum.DataItem.NJLottery.ToString("D"));
            custFedSub += setIncomeToCIS(custFedUri + @"unemployment_comp", "", taxItemUri, CUST_RC, CDFEnum.DataItem.unemployComp.ToString("D"));
            custFedSub += setIncomeToCIS(custFedUri + @"all_other_income", "", taxItemUri, CUST_RC, CDFEnum.DataItem.allOtherIncome.ToString("D"));

            // The FED weekly_total adds FED items to the NJ plus FICA sum, which is also written
            // as fica_nj_total. Continuing the example, FED items of 50 give fica_nj_total 600 and
            // weekly_total 650.
            double subTotal = 0;
            subTotal = custNJSub + custSub;
            double custFedTotal = custFedSub + subTotal;
            cis_.setNodePropertyValue(custFedUri, "weekly_total", custFedTotal.ToString());
            cis_.setNodePropertyValue(custFedUri, "fica_nj_total", subTotal.ToString());

            //NonCustodial FED income. CDF -> CIS
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"social_security_retirement", "", taxItemUri, NONC_RC, CDFEnum.DataItem.ssRetirement.ToString("D"));
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"social_security_disability", "", taxItemUri, NONC_RC, CDFEnum.DataItem.ssSiibilitu.ToString("D"));
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"railroad_ret_benefits", "", taxItemUri, NONC_RC, CDFEnum.DataItem.railroadRetirement.ToString("D"));
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"death_benefits", "", taxItemUri, NONC_RC, CDFEnum.DataItem.deathBenefits.ToString("D"));
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"nj_lottery_winnings", "", taxItemUri, NONC_RC, CDFEnum.DataItem.NJLottery.ToString("D"));
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"unemployment_comp", "", taxItemUri, NONC_RC, CDFEnum.DataItem.unemployComp.ToString("D"));
            nonCustFedSub += setIncomeToCIS(nonCustFedUri + @"all_other_income", "", taxItemUri, NONC_RC, CDFEnum.DataItem.allOtherIncome.ToString("D"));
            // subTotal is recomputed for the non-custodial side before use, so its earlier
            // custodial value does not leak into these totals.
            subTotal = nonCustNJSub + nonCustSub;
            double nonCustFedTotal = nonCustFedSub + subTotal;
            cis_.setNodePropertyValue(nonCustFedUri, "weekly_total", nonCustFedTotal.ToString());
            cis_.setNodePropertyValue(nonCustFedUri, "fica_nj_total", subTotal.ToString());
            // Total of Workssheet A
            string parentUri = @"sole_worksheet/worksheet_common/n1/gross_taxable";
            // Worksheet gross taxable income per side is the full FED total, which already
            // includes the FICA and NJ items.
            cis_.setNodePropertyValue(parentUri, "custodial", custFedTotal.ToString());
            cis_.setNodePropertyValue(parentUri, "non_custodial", nonCustFedTotal.ToString());
            // All Done -- Hurray!
            return 0;

        }

        /// <summary>
        /// Rebuilds the TaxItems list from the CIS attachment nodes. It keeps the payor and
        /// receiver values of the item with id 60, removes all items, re-creates that item, and
        /// then writes one annual amount per income row through setIncomeToDFS. Always returns 0.
        /// </summary>
        public int ImportIncomeFromCIS()
        {
            string CUST_RC = "payor";
            string NONC_RC= "receiver";

            string attachUri = @"worksheet_attachments/n1_attach/";
            string taxItemUri  = @"dfs/taxAnalysis/TaxItems";
            string custFicaUri = attachUri + @"custodial_fica/";
            string nonCustFicaUri = attachUri + @"non_custodial_fica/";
            string custNJUri = attachUri + @"custodial_nj/";
            string nonCustNJUri = attachUri + @"non_custodial_nj/" ;
            string custFedUri = attachUri + @"custodial_fed/";
            string nonCustFedUri = attachUri + @"non_custodial_fed/";

            // The same payor-flag swap as on export, so a round trip reads and writes the same
            // column for each side.
            string payorFlag = getPayorFlag();

            if (payorFlag == "2")
            {
                CUST_RC = "receiver";
                NONC_RC= "payor";
            }
            //Find the one with exempt flag (exist only one in here)

            String payor = "0";
            // If no id 60 item exists yet, the re-created item gets "0" for both columns.
            String receiver = "0";

            //Check if node exit or not
            if (cis_.isNodeExist(@"dfs/taxAnalysis/TaxItems") != 0)
            {
                //Find the child node.
                string nodeUri = cis_.findChildNodeByProperty("dfs/taxAnalysis/TaxItems", "id", "60");

                // The id 60 values are read before removeChildNode clears TaxItems with empty
                // filter arguments, because that clearing would otherwise lose them. When TaxItems
                // is missing, it is created under dfs/taxAnalysis instead.
                if (nodeUri != null && nodeUri != "")
                {
                    //Keep the previous 
                    payor = cis_.getNodePropertyByCriterion("dfs/taxAnalysis/TaxItems", "id=60", "payor");
                    receiver = cis_.getNodePropertyByCriterion("dfs/taxAnalysis/TaxItems", "id=60", "receiver");
                }
                //Remove the tax items
                int ret =  cis_.removeChildNode(taxItemUri, "", "") ;
            }
            else
            {
                //Add new node.
                string newNode1 = cis_.createNode("TaxItems", @"dfs/taxAnalysis");
            }

            //Add child node exempt
            string newNode2 = cis_.createNode("item", taxItemUri);

            // createNode returns the new node's name, and the "name=" criterion uses it to address
            // exactly that item when setting its id and both columns.
            cis_.setNodePropertyByCriterion(taxItemUri, "name=" + newNode2 , "id" , "60");
            cis_.setNodePropertyByCriterion(taxItemUri, "name=" + newNode2 , "payor" , payor);
            cis_.setNodePropertyByCriterion(taxItemUri, "name=" + newNode2 , "receiver" ,receiver);

            //Custodial FICA income. CIS -> DFS
            setIncomeToDFS(custFicaUri + @"salaries", "", taxItemUri, CUST_RC, CDFEnum.DataItem.salaries.ToString("D"));
            // Each call finds or creates the TaxItems item whose id is the numeric DataItem value
            // and sets only the column of the side being processed, so custodial and non-custodial
            // rows for one id share a single item.
            setIncomeToDFS(custFicaUri + @"business", "", taxItemUri, CUST_RC, CDFEnum.DataItem.business.ToString("D"));
            setIncomeToDFS(custFicaUri + @"bonuses_royalties", "", taxItemUri, CUST_RC, CDFEnum.DataItem.bonuses.ToString("D"));
            setIncomeToDFS(custFicaUri + @"overtime_parttimepay", "", taxItemUri, CUST_RC, CDFEnum.DataItem.overtime.ToString("D"));
            setIncomeToDFS(custFicaUri + @"imputed_income", "", taxItemUri, CUST_RC, CDFEnum.DataItem.imputed.ToString("D"));

            //NonCustodial FICA income. CIS -> DFS
            setIncomeToDFS(nonCustFicaUri + @"salaries", "", taxItemUri, NONC_RC, CDFEnum.DataItem.salaries.ToString("D"));
            setIncomeToDFS(nonCustFicaUri + @"business", "", taxItemUri, NONC_RC, CDFEnum.DataItem.business.ToString("D"));
            setIncomeToDFS(nonCustFicaUri + @"bonuses_royalties", "", taxItemUri, NONC_RC, CDFEnum.DataItem.bonuses.ToString("D"));
            setIncomeToDFS(nonCustFicaUri + @"overtime_parttimepay", "", taxItemUri, NONC_RC, CDFEnum.DataItem.overtime.ToString("D"));
            setIncomeToDFS(nonCustFicaUri + @"imputed_income", "", taxItemUri, NONC_RC, CDFEnum.DataItem.imputed.ToString("D"));

            //Custodial NJ income. CIS -> DFS
            setIncomeToDFS(custNJUri + @"property_gains", "", taxItemUri, CUST_RC, CDFEnum.DataItem.propertyGains.ToString("D"));
            setIncomeToDFS(custNJUri + @"interests_and_divedends", "", taxItemUri, CUST_RC, CDFEnum.DataItem.interestAndDividends.ToString("D"));
            setIncomeToDFS(custNJUri + @"rents", "", taxItemUri, CUST_RC, CDFEnum.DataItem.rents.ToString("D"));
            setIncomeToDFS(custNJUri + @"alimony_received", "", taxItemUri, CUST_RC, CDFEnum.DataItem.alimony.ToString("D"));
            setIncomeToDFS(custNJUri + @"trust_annuities", "", taxItemUri, CUST_RC, CDFEnum.DataItem.trustAnnuities.ToString("D"));
            setIncomeToDFS(custNJUri + @"life_ins_contracts", "", taxItemUri, CUST_RC, CDFEnum.DataItem.lifeInsContracts.ToString("D"));
            setIncomeToDFS(custNJUri + @"retirement_plan_distributions", "", taxItemUri, CUST_RC, CDFEnum.DataItem.retirement.ToString("D"));
            setIncomeToDFS(custNJUri + @"personal_injury", "", taxItemUri, CUST_RC, CDFEnum.DataItem.personalInjury.ToString("D"));
            setIncomeToDFS(custNJUri + @"decedent_estate_interest", "", taxItemUri, CUST_RC, CDFEnum.DataItem.decedentEstate.ToString("D"));
            setIncomeToDFS(custNJUri + @"disability_grants", "", taxItemUri, CUST_RC, CDFEnum.DataItem.disabilityGrants.ToString("D"));
            setIncomeToDFS(custNJUri + @"profit_sharing", "", taxItemUri, CUST_RC, CDFEnum.DataItem.profitSharing.ToString("D"));
            setIncomeToDFS(custNJUri + @"gambling_winnings", "", taxItemUri, CUST_RC, CDFEnum.DataItem.gamblingWinnings.ToString("D"));
            setIncomeToDFS(custNJUri + @"capital_assets", "", taxItemUri, CUST_RC, CDFEnum.DataItem.capitalAssets.ToString("D"));
            setIncomeToDFS(custNJUri + @"tax_credit_rebates", "", taxItemUri, CUST_RC, CDFEnum.DataItem.taxCreditRebates.ToString("D"));
            setIncomeToDFS(custNJUri + @"cash_payment", "", taxItemUri, CUST_RC, CDFEnum.DataItem.cashPayment.ToString("D"));
            setIncomeToDFS(custNJUri + @"in_kind_benefits", "", taxItemUri, CUST_RC, CDFEnum.DataItem.inKind.ToString("D"));
            setIncomeToDFS(custNJUri + @"other_taxable_income", "", taxItemUri, CUST_RC, CDFEnum.DataItem.otherTaxableIncome.ToString("D"));

            //NonCustodial NJ income. CIS -> DFS
            setIncomeToDFS(nonCustNJUri + @"property_gains", "", taxItemUri, NONC_RC, CDFEnum.DataItem.propertyGains.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"interests_and_divedends", "", taxItemUri, NONC_RC, CDFEnum.DataItem.interestAndDividends.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"rents", "", taxItemUri, NONC_RC, CDFEnum.DataItem.rents.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"alimony_received", "", taxItemUri, NONC_RC, CDFEnum.DataItem.alimony.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"trust_annuities", "", taxItemUri, NONC_RC, CDFEnum.DataItem.trustAnnuities.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"life_ins_contracts", "", taxItemUri, NONC_RC, CDFEnum.DataItem.lifeInsContracts.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"retirement_plan_distributions", "", taxItemUri, NONC_RC, CDFEnum.DataItem.retirement.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"personal_injury", "", taxItemUri, NONC_RC, CDFEnum.DataItem.personalInjury.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"decedent_estate_interest", "", taxItemUri, NONC_RC, CDFEnum.DataItem.decedentEstate.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"disability_grants", "", taxItemUri, NONC_RC, CDFEnum.DataItem.disabilityGrants.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"profit_sharing", "", taxItemUri, NONC_RC, CDFEnum.DataItem.profitSharing.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"gambling_winnings", "", taxItemUri, NONC_RC, CDFEnum.DataItem.gamblingWinnings.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"capital_assets", "", taxItemUri, NONC_RC, CDFEnum.DataItem.capitalAssets.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"tax_credit_rebates", "", taxItemUri, NONC_RC, CDFEnum.DataItem.taxCreditRebates.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"cash_payment", "", taxItemUri, NONC_RC, CDFEnum.DataItem.cashPayment.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"in_kind_benefits", "", taxItemUri, NONC_RC, CDFEnum.DataItem.inKind.ToString("D"));
            setIncomeToDFS(nonCustNJUri + @"other_taxable_income", "", taxItemUri, NONC_RC, CDFEnum.DataItem.otherTaxableIncome.ToString("D"));

            //Custodial FED income. CIS -> DFS
            setIncomeToDFS(custFedUri + @"social_security_retirement", "", taxItemUri, CUST_RC, CDFEnum.DataItem.ssRetirement.ToString("D"));
            setIncomeToDFS(custFedUri + @"social_security_disability", "", taxItemUri, CUST_RC, CDFEnum.DataItem.ssSiibilitu.ToString("D"));
            setIncomeToDFS(custFedUri + @"railroad_ret_benefits", "", taxItemUri, CUST_RC, CDFEnum.DataItem.railroadRetirement.ToString("D"));
            setIncomeToDFS(custFedUri + @"death_benefits", "", taxItemUri, CUST_RC, CDFEnum.DataItem.deathBenefits.ToString("D"));
            setIncomeToDFS(custFedUri + @"nj_lottery_winnings", "", taxItemUri, CUST_RC, CDFEnum.DataItem.NJLottery.ToString("D"));
            setIncomeToDFS(custFedUri + @"unemployment_comp", "", taxItemUri, CUST_RC, CDFEnum.DataItem.unemployComp.ToString("D"));
            setIncomeToDFS(custFedUri + @"all_other_income", "", taxItemUri, CUST_RC, CDFEnum.DataItem.allOtherIncome.ToString("D"));

            //NonCustodial FED income. CIS -> DFS
            setIncomeToDFS(nonCustFedUri + @"social_security_retirement", "", taxItemUri, NONC_RC, CDFEnum.DataItem.ssRetirement.ToString("D"));
            setIncomeToDFS(nonCustFedUri + @"social_security_disability", "", taxItemUri, NONC_RC, CDFEnum.DataItem.ssSiibilitu.ToString("D"));
            setIncomeToDFS(nonCustFedUri + @"railroad_ret_benefits", "", taxItemUri, NONC_RC, CDFEnum.DataItem.railroadRetirement.ToString("D"));
            setIncomeToDFS(nonCustFedUri + @"death_benefits", "", taxItemUri, NONC_RC, CDFEnum.DataItem.deathBenefits.ToString("D"));
            setIncomeToDFS(nonCustFedUri + @"nj_lottery_winnings", "", taxItemUri, NONC_RC, CDFEnum.DataItem.NJLottery.ToString("D"));
            setIncomeToDFS(nonCustFedUri + @"unemployment_comp", "", taxItemUri, NONC_RC, CDFEnum.DataItem.unemployComp.ToString("D"));
            setIncomeToDFS(nonCustFedUri + @"all_other_income", "", taxItemUri, NONC_RC, CDFEnum.DataItem.allOtherIncome.ToString("D"));

            return 0;
        }

        /// <summary>
        /// Export data from DFS to CIS, it will call:
        /// every ExportAssetsToCis
        /// every ExportLiabilityToCis
        /// </summary>
        /// <returns></returns>
        public int ExportAssetLiabilityToCIS()
        {
            //init counters
            initCounters();

            //Clear Assets&Liability
            ClearAssetsLiabilities();

            // The order matters: counters first, then ClearAssetsLiabilities empties every CIS
            // list, and only then are items appended, so the main and "more" lists start empty and
            // the group counts start at their initial state.
            setAssetToCIS();

            setLiabilitiesToCIS();
            
            //restore counters
            resetCounters();
            
            //for nothing really, this method is here for consistency and future
            return 0;
        }

        /// <summary>
        /// Clear all Assets&Liabilities Date in CIS
        /// </summary>
        private void ClearAssetsLiabilities()
        {
            // Assets and liabilities are cleared independently; each removes both the main list
            // and the "more_" list of every group.
            ClearAssets();
            ClearLiabilities();
        }

        /// <summary>
        /// Empties each asset group's main node and its "more_" companion under
        /// statement_of_assets.
        /// </summary>
        private void ClearAssets()
        {
            string parentUri = @"part_e/statement_of_assets/";
             
            // Remove all Assets
            for (int i = 1; i <= AssetIds.Count; i++)
            {
                // Relies on the AssetGroup values being exactly 1 through AssetIds.Count; a value
                // outside that range, or a gap, would throw KeyNotFoundException here.
                string uriKey = AssetIds[(CDFEnum.AssetGroup)i];

                // The removal uses the same empty-filter form as the other clearing calls, and its
                // return value is ignored here.
                cis_.removeChildNode(parentUri + uriKey, "", "") ;

                // Remove more
                cis_.removeChildNode(parentUri + "more_" + uriKey, "", "") ;

            }
        }

        /// <summary>
        /// Mirrors ClearAssets for the four liability groups under statement_of_liabilities.
        /// </summary>
        private void ClearLiabilities()
        {
            string parentUri = @"part_e/statement_of_liabilities/";
                
            // Remove all Liabilities
            for (int i = 1; i <= LiabilitiesIds.Count; i++)
            {
                // The same 1..Count precondition applies to the LibilityGroup values.
                string uriKey = LiabilitiesIds[(CDFEnum.LibilityGroup)i];
                // Remove main
                cis_.removeChildNode(parentUri + uriKey, "", "");

                // Remove more
                cis_.removeChildNode(parentUri + "more_" + uriKey, "", "");

            }
        }

        /// <summary>
        /// Import Assets&Liability from CIS, it will call:
        /// ImportAssetsFromCIS
        /// ImportLiabilityFromCIS
        /// </summary>
        /// <returns></returns>
        public int ImportAssestLiabilityFromCIS()
        {
            //init counters
            initCounters();

            // Assets are imported before liabilities; each step clears its own DFS target and
            // rebuilds it from the CIS lists, using the counters only to look up
            // AllowedMainItemCount for assets.
            ImportAssetsFromCIS();

            ImportLiabilitiesFromCIS();

            // restore counters
            resetCounters();

            //for nothing really, this method is here for consistency and future
            return 0;

        }

        /// <summary>
        /// Maps each asset group to the CIS node name used as both the main list name and, with a
        /// "more_" prefix, the overflow list name.
        /// </summary>
        private void initAssetGroup()
        {
            AssetIds.Add(CDFEnum.AssetGroup.realProperty, "real_property");
            AssetIds.Add(CDFEnum.AssetGroup.bankAccounts, "bank_accounts");
            AssetIds.Add(CDFEnum.AssetGroup.vehicles, "vehicles");
            AssetIds.Add(CDFEnum.AssetGroup.tangiblePersonalProperty, "tangible_personal_property");
            AssetIds.Add(CDFEnum.AssetGroup.stocksAndBonds, "stocks_bonds");
            AssetIds.Add(CDFEnum.AssetGroup.pension, "pension");
            AssetIds.Add(CDFEnum.AssetGroup.ira, "ira");
            AssetIds.Add(CDFEnum.AssetGroup.business, "business");
            AssetIds.Add(CDFEnum.AssetGroup.lifeInsurance, "life_insurance");
            AssetIds.Add(CDFEnum.AssetGroup.loansReceivable, "loans_receivable");
            AssetIds.Add(CDFEnum.AssetGroup.other, "other");
        }

        /// <summary>
        /// The insertion order differs from the enum order used in initCounters, but lookups are by
        /// key, so order does not matter here.
        /// </summary>
        private void initLiabilityGroup()
        {
            LiabilitiesIds.Add(CDFEnum.LibilityGroup.realEstate, "realestate_mortgage");
            LiabilitiesIds.Add(CDFEnum.LibilityGroup.longtermDebts, "longterm_debts");
            LiabilitiesIds.Add(CDFEnum.LibilityGroup.revolvingCharges, "revolving_charges");
            LiabilitiesIds.Add(CDFEnum.LibilityGroup.shorttermDebts, "shortterm_debts");
        }

        /// <summary>
        /// Rebuilds the DFS Liabilities node from the four CIS liability groups. Returns -1 only
        /// when the target node cannot be created, and 0 otherwise.
        /// </summary>
        private int ImportLiabilitiesFromCIS()
        {
            string parentUri = @"part_e/statement_of_liabilities/";
            string u = @"dfs/assetsAndLiabilities/Liabilities";

            // Existing DFS liability items are removed first so the import replaces rather than
            // appends.
            int ret = cis_.isNodeExist(u);
            if (ret != 0)
            {
                ret = cis_.removeChildNode(u, "", "");
            }

            // The Liabilities node is created only when the CIS source parent exists; otherwise
            // setALToDFS still runs, and its reads decide whether anything is written.
            if (cis_.isNodeExist(parentUri) != 0)
            {
                // An empty name from createNode is treated as failure and stops the import before
                // any group is read.
                if (cis_.createNode("Liabilities", "dfs/assetsAndLiabilities") == "")
                {
                    return -1;
                }
            }

            // Group ids are passed as their numeric strings (ToString("D")), which setDFSALItem
            // stores as groupId and which setLiabilitiesToCIS later converts back with
            // Convert.ToInt32.
            setALToDFS(parentUri, "realestate_mortgage", u, CDFEnum.LibilityGroup.realEstate.ToString("D"));
            setALToDFS(parentUri, "longterm_debts", u, CDFEnum.LibilityGroup.longtermDebts.ToString("D"));
            setALToDFS(parentUri, "revolving_charges", u, CDFEnum.LibilityGroup.revolvingCharges.ToString("D"));
            setALToDFS(parentUri, "shortterm_debts", u, CDFEnum.LibilityGroup.shorttermDebts.ToString("D"));
            return 0;
        }

        /// <summary>
        /// The asset counterpart of ImportLiabilitiesFromCIS, with the same clear, create and
        /// per-group import steps over the eleven asset groups.
        /// </summary>
        private int ImportAssetsFromCIS()
        {
            string parentUri = @"part_e/statement_of_assets/";
            string u = @"dfs/assetsAndLiabilities/Assets";

            int ret = cis_.isNodeExist(u);
            if (ret != 0)
            {
                ret = cis_.removeChildNode(u, "", "");
            }

            if (cis_.isNodeExist(parentUri) != 0)
            {
                if (cis_.createNode("Assets", "dfs/assetsAndLiabilities") == "")
                {
                    return -1;
                }
            }

            setALToDFS(parentUri, "real_property", u, CDFEnum.AssetGroup.realProperty.ToString("D"));
            setALToDFS(parentUri, "bank_accounts", u, CDFEnum.AssetGroup.bankAccounts.ToString("D"));
            setALToDFS(parentUri, "vehicles", u, CDFEnum.AssetGroup.vehicles.ToString("D"));
            setALToDFS(parentUri, "tangible_personal_property", u, CDFEnum.AssetGroup.tangiblePersonalProperty.ToString("D"));
            setALToDFS(parentUri, "stocks_bonds", u, CDFEnum.AssetGroup.stocksAndBonds.ToString("D"));
            setALToDFS(parentUri, "pension", u, CDFEnum.AssetGroup.pension.ToString("D"));
            setALToDFS(parentUri, "ira", u, CDFEnum.AssetGroup.ira.ToString("D"));
            setALToDFS(parentUri, "business", u, CDFEnum.AssetGroup.business.ToString("D"));
            setALToDFS(parentUri, "life_insurance", u, CDFEnum.AssetGroup.lifeInsurance.ToString("D"));
            setALToDFS(parentUri, "loans_receivable", u, CDFEnum.AssetGroup.loansReceivable.ToString("D"));
            setALToDFS(parentUri, "other", u, CDFEnum.AssetGroup.other.ToString("D"));
            return 0;
        }


        
        /// <summary>
        /// Writes one DFS item under toParentUri for each child of the given CIS list node (or
        /// fewer, see below), copying description, date, exempt flag, value and title and filling
        /// the remaining properties with fixed defaults. Always returns 0.
        /// </summary>
        private int setDFSALItem(XmlNode node, string toParentUri, string groupId, Boolean IgnoreMainLastNode)
        {
            string assetParent = @"dfs/assetsAndLiabilities/Assets";
            int childCount = node.ChildNodes.Count;
            // The trimming applies only to the asset target (an exact path match), only when the
            // caller found "more" entries, and only to the main list, recognised by a node name
            // not starting with "more".
            if(toParentUri == assetParent) {
                if(IgnoreMainLastNode == true && node.Name.StartsWith("more") == false) {
                    GroupItem group = assetGroup[((CDFEnum.AssetGroup)Convert.ToInt32(groupId))];
                    // Keeps at most AllowedMainItemCount - 1 main items. If that count were 3 and
                    // the main node had 5 children, only the first 2 would be imported; with 1
                    // child, Math.Min keeps 1.
                    childCount = Math.Min(childCount, group.AllowedMainItemCount - 1);
                }
            }
            // childCount never exceeds the children actually present, even when
            // AllowedMainItemCount - 1 is larger than the node's child count.
            for (int i = 0; i < childCount; i++)
            {
                // Every child must carry a description attribute; unlike the other attributes it
                // has no null check. Newlines become spaces.
                string description = node.ChildNodes[i].Attributes["description"].Value;
                description = description.Replace("\n", " ");

                string dateOfEvaluation = "";
                if (node.ChildNodes[i].Attributes["evaluation_date"] != null)
                {
                    dateOfEvaluation = node.ChildNodes[i].Attributes["evaluation_date"].Value;
                }

                string exempt = "";
                if (node.ChildNodes[i].Attributes["exempt"] != null)
                {
                    // The CIS flag "1" becomes "True" and any other present value becomes "False";
                    // a missing attribute leaves exempt empty.
                    exempt = (node.ChildNodes[i].Attributes["exempt"].Value == "1" ? "True" : "False");
                }

                string currentValue = "";

                // Liability rows hold the amount in total_owed and asset rows in value; StartsWith
                // lets any path under the asset parent select "value".
                string columnName = "total_owed";

                if (toParentUri.StartsWith(assetParent))
                {
                    columnName = "value";
                }

                if (node.ChildNodes[i].Attributes[columnName] != null)
                {
                    currentValue = node.ChildNodes[i].Attributes[columnName].Value;
                }

                string title = "";
                if (node.ChildNodes[i].Attributes["title"] != null)
                {
                    title = node.ChildNodes[i].Attributes["title"].Value;
                }

                // The name returned by createNode is the key for every property write on this
                // item.
                string insertUri = cis_.createNode("item", toParentUri);

                //set NodeProperty
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "groupId", groupId);
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "currentValue", currentValue);
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "dateOfEvaluation", dateOfEvaluation);
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "description", description);
                // These constant properties are written the same way for every imported item,
                // whatever its source values.
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "distributionAmount", "0");
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "efType", "2");
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "efValueH", "0");
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "eqType", "2");
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "eqValueH", "0");
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "efType", "2");
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "exempt", exempt);
                cis_.setNodePropertyByCriterion(toParentUri, @"name=" + insertUri, "title", title);
             }

            return 0;

        }

        /// <summary>
        /// Import the assets or liabilities of one group from CIS to the DFS.
        /// </summary>
        private void setALToDFS(string fromParentUri, string nodeName, string toParentUri, string groupId)
        {
            //Main node --> "part_e/statement_of_liabilities/+nodeName"
            string fullUri = fromParentUri + nodeName;

            // A null node value means the group has no main list and skips straight to the "more"
            // list; any non-null string, including an empty one, goes to LoadXml and must be
            // well-formed XML.
            string value = cis_.getNodeValue(fullUri);

            if (value != null)
            {
                //Build xml.
                XmlDocument xml = new XmlDocument();
                // The document's first child is taken as the list node whose children are the
                // items.
                xml.LoadXml(value);

                //Top node
                XmlNode node = xml.ChildNodes[0];
                bool detailMore = false;
                // The "more" check is made only for assets, so liability main lists are never
                // trimmed.
                if (fromParentUri == @"part_e/statement_of_assets/")
                {
                    //Check if there is any item in 'more'.
                    string moreValue = cis_.getNodeValue(fromParentUri + @"more_" + nodeName);
                    if (moreValue != null)
                    {
                        //Build xml.
                        XmlDocument moreXml = new XmlDocument();
                        moreXml.LoadXml(moreValue);
                        // The "more" list counts as used only when its top node has at least one
                        // child; an empty list leaves detailMore false and the main list is
                        // imported in full.
                        if (moreXml.ChildNodes[0].ChildNodes.Count > 0)
                        {
                            detailMore = true;
                        }
                    }
                }
                //Import to target
                setDFSALItem(node, toParentUri, groupId, detailMore);
            }
            //"part_e/statement_of_liabilities/more_" + nodeName;
            string fullMoreUri = fromParentUri + @"more_" + nodeName;
            // The "more" list is imported after the main list, so DFS item order is main items
            // first, then overflow items, and these are never trimmed.
            string moreValue1 = cis_.getNodeValue(fullMoreUri);

            if (moreValue1 != null)
            {
                //Build xml.
                XmlDocument xml = new XmlDocument();
                xml.LoadXml(moreValue1);

                //Top node
                XmlNode node = xml.ChildNodes[0];

                //Import to target
                setDFSALItem(node, toParentUri, groupId, false);
            }
        }

        /// <summary>
        /// Writes one DFS asset into its CIS group. On the first call for a group it empties the
        /// group's main and "more_" lists, then places the item in the main list until the
        /// GroupItem reports it full, then in the "more" list, and drops it once both report full.
        /// </summary>
        private void addCisAsset(string groupName, XmlNode dfsNode, GroupItem group)
        {
            string parent = @"part_e/statement_of_assets/";
            string uri = parent + groupName;
            string moreUri = parent + @"more_" + groupName;

            int ret = 0;
            // deletedMains remembers which groups were already emptied so later items of the same
            // group are appended rather than wiping earlier ones; nothing here clears the list, so
            // this holds for the rest of the instance's life.
            if (!deletedMains.Contains(groupName))
            {
                ret = cis_.removeChildNode(uri, "", "");
                if (ret == 0)
                {
                    deletedMains.Add(groupName);
                }
            }

            // Same bookkeeping for the "more_" list, keyed with the prefix so main and more names
            // do not collide.
            if (!deletedMores.Contains("more_" + groupName))
            {
                ret = cis_.removeChildNode(moreUri, "", "");
                if (ret == 0)
                {

                    deletedMores.Add("more_" + groupName);
                }
            }
            // ret holds the result of the last removal attempted in this call, or 0 when both were
            // already done; any nonzero result skips writing this item.
            if (ret == 0)
            {
                // setAssetToCIS increments the counter before this call, so both fullness checks
                // and CurrentMainCount are read after this item has been counted.
                if (!group.IsMainFull)
                {
                    // Main-list items are named "n" plus the current main count, so each gets a
                    // distinct node name.
                    string node = cis_.createNode("n" + group.CurrentMainCount, uri);

                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "value", dfsNode.Attributes["currentValue"].Value);
                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "evaluation_date", dfsNode.Attributes["dateOfEvaluation"].Value);
                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "description", CisAssetLiabilityDescrption(dfsNode.Attributes["description"].Value, 28));

                    //Default = "0";
                    string exempt = "0";
                    if (dfsNode.Attributes["exempt"].Value == "True")
                    {
                        exempt = "1";
                    }

                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "exempt", exempt);
                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "title", dfsNode.Attributes["title"].Value);
                    

                }
                else
                {
                	// Overflow items all share the name "MORE"; the name returned by createNode is
                	// what distinguishes them in the criterion.
                	if (!group.IsMoreFull)
                	{
                		string node = cis_.createNode("MORE", moreUri);
                		
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "value", dfsNode.Attributes["currentValue"].Value);
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "evaluation_date", dfsNode.Attributes["dateOfEvaluation"].Value);
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "description", CisAssetLiabilityDescrption(dfsNode.Attributes["description"].Value, 28));
                		
                		//Default = "0";
                		string exempt = "0";
                		if (dfsNode.Attributes["exempt"].Value == "True")
                		{
                			exempt = "1";
                		}
                		
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "exempt", exempt);
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "title", dfsNode.Attributes["title"].Value);
                	}
                }

            }
        }
        
        /// <summary>
        /// Truncates to the first MaxLen characters and returns shorter strings unchanged; for
        /// example, a 30-character description with MaxLen 28 loses its last 2 characters.
        /// </summary>
        private string CisAssetLiabilityDescrption(string Description, short MaxLen)
        {
            string res = Description;

            if (res.Length > MaxLen)
            {
                // Need to trim out to MaxLen
                res = res.Substring(0, MaxLen);
            }

            return res;

        }     

        /// <summary>
        /// The liability twin of addCisAsset: same delete-once bookkeeping and main-then-more
        /// placement, but it writes total_owed instead of value and allows descriptions up to 50
        /// characters instead of 28.
        /// </summary>
        private void addCisLiabilities(string groupName, XmlNode dfsNode, GroupItem group)
        {
            string parent = @"part_e/statement_of_liabilities/";
            string uri = parent + groupName;
            string moreUri = parent + @"more_" + groupName;

            int ret = 0;
            // deletedMains is shared with addCisAsset, so an asset group and a liability group
            // with the same tag name would count as one entry.
            if (!deletedMains.Contains(groupName))
            {
                ret = cis_.removeChildNode(uri, "", "");
                if (ret == 0)
                {
                    deletedMains.Add(groupName);
                }
            }

            if (!deletedMores.Contains("more_" + groupName))
            {
                ret = cis_.removeChildNode(moreUri, "", "");
                if (ret == 0)
                {

                    deletedMores.Add("more_" + groupName);
                }
            }
            if (ret == 0)
            {
                if (!group.IsMainFull)
                {
                    string node = cis_.createNode("n" + group.CurrentMainCount, uri);

                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "total_owed", dfsNode.Attributes["currentValue"].Value);
                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "evaluation_date", dfsNode.Attributes["dateOfEvaluation"].Value);
                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "description", CisAssetLiabilityDescrption(dfsNode.Attributes["description"].Value, 50));

                    //Default = "0";
                    string exempt = "0";
                    if (dfsNode.Attributes["exempt"].Value == "True")
                    {
                        exempt = "1";
                    }

                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "exempt", exempt);
                    cis_.setNodePropertyByCriterion(uri, @"name=" + node, "title", dfsNode.Attributes["title"].Value);
                }
                else
                {
                	if (!group.IsMoreFull)
                	{
                		string node = cis_.createNode("MORE", moreUri);
                		
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "total_owed", dfsNode.Attributes["currentValue"].Value);
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "evaluation_date", dfsNode.Attributes["dateOfEvaluation"].Value);
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "description", CisAssetLiabilityDescrption(dfsNode.Attributes["description"].Value, 50));
                		
                		//Default = "0";
                		string exempt = "0";
                		if (dfsNode.Attributes["exempt"].Value == "True")
                		{
                			exempt = "1";
                		}
                		
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "exempt", exempt);
                		cis_.setNodePropertyByCriterion(moreUri, @"name=" + node, "title", dfsNode.Attributes["title"].Value);
                	}
                }

            }
        }

        /// <summary>
        /// Parses the DFS Liabilities XML and sends each item to addCisLiabilities in document
        /// order, so items fill the main list in the order they appear. Both null and empty values
        /// skip the whole step.
        /// </summary>
        private void setLiabilitiesToCIS()
        {
            string u = @"dfs/assetsAndLiabilities/Liabilities";

            string value = cis_.getNodeValue(u);
            // Unlike setALToDFS, this also treats an empty string as "nothing to export", so
            // LoadXml is never given an empty value here.
            if (value != null && value != "")
            {
                XmlDocument xml = new XmlDocument();
                xml.LoadXml(value);

                XmlNode node = xml.ChildNodes[0];

                for (int i = 0; i < node.ChildNodes.Count; i++)
                {
                    string groupId = node.ChildNodes[i].Attributes["groupId"].Value;
                    int val = Convert.ToInt32(groupId);
                    // Requires initCounters to have run; with an empty liabGroup, or a groupId
                    // that matches no group, this lookup throws KeyNotFoundException.
                    GroupItem group = liabGroup[(CDFEnum.LibilityGroup)val];
                    // The counter is bumped before the write so the placement checks in
                    // addCisLiabilities see this item.
                    group.IncrementCount();

                    addCisLiabilities(LiabilitiesIds[(CDFEnum.LibilityGroup)val], node.ChildNodes[i], group);
                }
            }
        }

        /// <summary>
        /// The asset counterpart of setLiabilitiesToCIS, using assetGroup and AssetIds for the
        /// lookups.
        /// </summary>
        private void setAssetToCIS()
        {
            string u = @"dfs/assetsAndLiabilities/Assets";

            string value = cis_.getNodeValue(u);
            if (value != null && value != "")
            {
                XmlDocument xml = new XmlDocument();
                xml.LoadXml(value);

                XmlNode node = xml.ChildNodes[0];

                for (int i = 0; i < node.ChildNodes.Count; i++)
                {
                    string groupId = node.ChildNodes[i].Attributes["groupId"].Value;
                    int val = Convert.ToInt32(groupId);
                    GroupItem group = assetGroup[(CDFEnum.AssetGroup)val];
                    group.IncrementCount();

                    addCisAsset(AssetIds[(CDFEnum.AssetGroup)val], node.ChildNodes[i], group);

                }
            }
        }

        /*****************FED and FICA*************************/

        private string getPayorFlag()
        {
            // Returns the raw payorStatusId string; callers compare it only with "2".
            string payorFlagVal = cis_.getNodePropertyValue(@"dfs/caseInfo", "payorStatusId");
            return payorFlagVal;
        }

        /// <summary>
        /// Reads a CIS attachment row's amount and period code, converts it to an annual figure and
        /// writes it into the TaxItems item whose id is criteriaId, under the column named by
        /// toPropName.
        /// </summary>
        private void setIncomeToDFS(string fromParentUri, string fromPropName, string toParentUri, string toPropName, string criteriaId)
        {
            //Property amount
            string period = cis_.getNodePropertyValue(fromParentUri, "period");
            string amount = cis_.getNodePropertyValue(fromParentUri, "amount");

            // A missing or empty amount becomes "0", so getAnnualAmount always gets a parseable
            // string from this path.
            if (amount == null || amount == "")
            {
                amount = "0";
            }

            // The period code picks the multiplier; an unknown or null period yields "0".
            string annualAmt = getAnnualAmount(period, amount);

            //Find the child node.CIS
            string nodeUri = cis_.findChildNodeByProperty(toParentUri, "id", criteriaId);

            //Check if the node doesn't exist, add the node.DFS
            if (nodeUri == null || nodeUri == "")
            {
                // A missing item is created and tagged with the id first, so the id-based write
                // that follows always has a target.
                string newNode = cis_.createNode("item", toParentUri);
                // After this, the column is written by "id=" criterion, so the same call updates
                // an existing item or the one just created.
                int res = cis_.setNodePropertyByCriterion(toParentUri, @"name=" + newNode, "id", criteriaId);
            }

            //Update node properties file
            cis_.setNodePropertyByCriterion(toParentUri, @"id=" + criteriaId, toPropName, annualAmt);
        }

        /// <summary>
        /// Copy Income info from DFS to CIS with appropriate period conversions to satisfy weekly income calculations.
        /// </summary>
        /// <param name="toParentUri"></param>
        /// <param name="toPropName"></param>
        /// <param name="fromParentUri"></param>
        /// <param name="fromPropName"></param>
        /// <param name="criteriaId"></param>
        /// <returns></returns>
        private double setIncomeToCIS(string toParentUri, string toPropName, string fromParentUri, string fromPropName, string criteriaId)
        {
            // Reads the annual figure from the TaxItems item with id criteriaId, in the column
            // named by fromPropName, rounds it, and writes amount, period "1" and a rounded weekly
            // amount to toParentUri. Returns the weekly amount, which ExportIncomeToCIS sums into
            // its subtotals.
            string attachUri = @"worksheet_attachments/n1_attach/";

            string custFicaUri = attachUri + @"custodial_fica/";
            string nonCustFicaUri = attachUri + @"non_custodial_fica/";
            string custNJUri = attachUri + @"custodial_nj/";
            string nonCustNJUri = attachUri + @"non_custodial_nj/";
            string custFedUri = attachUri + @"custodial_fed/";
            string nonCustFedUri = attachUri + @"non_custodial_fed/";

            //Find matched node from DFS's income block.
            string incomeStr = cis_.getNodePropertyByCriterion(fromParentUri, "id=" + criteriaId, fromPropName);

            // A missing value becomes 0, so the target row is still written, with zeros.
            if (incomeStr == null || incomeStr == "")
            {
                incomeStr = "0";
            }

            double income = Convert.ToDouble(incomeStr);

            // Need to round properly
            income = Math.Round(income);
            // The rounded annual value is what gets stored as amount; Math.Round rounds halves to
            // the nearest even integer by default.
            incomeStr = income.ToString();
            

            // Weekly is annual divided by 52, rounded again; for example, 30000 becomes 576.92 and
            // then 577, while 26 becomes 0.5, which rounds to 0 under round-half-to-even.
            double weeklyIncome = income / 52;

            // Need to round properly
            weeklyIncome = Math.Round(weeklyIncome);
            string weeklyIncomeStr = weeklyIncome.ToString();


            cis_.setNodePropertyValue(toParentUri, "amount", incomeStr);
            // Period "1" is the code that getAnnualAmount leaves unchanged, so a later import
            // reads this amount back as the annual figure.
            cis_.setNodePropertyValue(toParentUri, "period", "1");
            cis_.setNodePropertyValue(toParentUri, "weekly_amount", weeklyIncomeStr);

            //Subtotal income. FICA
            if (toParentUri.StartsWith(custFicaUri) || toParentUri.StartsWith(custNJUri) || toParentUri.StartsWith(custFedUri))
            {
                // The side is chosen by path prefix; a target outside the six attachment prefixes
                // adds to neither running total.
                custodialAmount += income;
            }
            else if (toParentUri.StartsWith(nonCustFicaUri) || toParentUri.StartsWith(nonCustNJUri) || toParentUri.StartsWith(nonCustFedUri))
            {
                nonCustodialAmount += income;
            }
            // Returns the rounded weekly figure, not the annual one, so callers' subtotals are
            // sums of rounded weekly amounts.
            return weeklyIncome;
        }

        /// <summary>
        /// Return the annual amount 
        /// </summary>
        /// <param name="period"></param>
        /// <param name="amount"></param>
        /// <returns>double</returns>
        private string getAnnualAmount(string period, string amount)
        {

            // Converts a period amount to an annual one by a fixed multiplier per period code;
            // amount must be numeric text or this throws FormatException.
            double dblAmount = Convert.ToDouble(amount);

            double ret = 0;

            // Codes map to multipliers: "0" is 52, "1" is 1, "2" is 2, "3" is 4, "4" is 12 and "5"
            // is 26. For example, period "4" with amount "1500" gives 18000.
            switch (period)
            {
                case "0":
                    ret = dblAmount * 52;
                    break;
                case "1":
                    ret = dblAmount;
                    break;
                case "2":
                    ret = dblAmount * 2;
                    break;
                case "3":
                    ret = dblAmount * 4;
                    break;
                case "4":
                    ret = dblAmount * 12;
                    break;
                case "5":
                    ret = dblAmount * 26;
                    break;
            }
            // Any code not listed, or a null period, leaves ret at 0, so the result is "0"
            // whatever the amount.
            return ret.ToString();

        }



    }
}
