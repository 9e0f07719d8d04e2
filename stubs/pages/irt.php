<!DOCTYPE html>
<!-- Stand-in page: what the item bank's irt page posts to the program on load. -->
<html><head><title>irt</title></head><body>
<h3>IRT curves of items 11, 12 and 13</h3>

<script>
chrome.webview.postMessage("irt#11,12,13:1,2,3:0.5,1.2,1.5:0,0.8,0.3:0,0,0.2:30,25,40:2#0#IRT");
</script>
</body></html>
